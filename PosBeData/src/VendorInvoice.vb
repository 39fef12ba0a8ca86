''' <summary>
''' Business record for one vendor invoice with its detail lines and expenses. Vendor_Invoice_Total_NR
''' is kept in step with them by UpdateTotals.
''' </summary>
Public Class VendorInvoice
	Inherits GalriVik.BaseBizDataObject

#Region "Private Members"

	''' <summary>
	''' Detail lines, created in New with a reference to this invoice. GetChildDtos,
	''' LoadDataInChildDtos and UpdateTotals all reach this field through the VendorInvoiceDtls
	''' property.
	''' </summary>
	Private m_VendorInvoiceDtls As VendorInvoiceDtlCollection
	''' <summary>
	''' Expense lines, built the same way as the details. UpdateTotals adds their Amnt_NR values to
	''' the line totals.
	''' </summary>
	Private m_VendorInvoiceExpenses As VendorInvoiceExpenseCollection
	''' <summary>
	''' Working transfer object shared by the Dto methods. GetDto replaces it with a new instance
	''' that GetChildDtos then fills, and LoadDataFromDto stores the incoming object here for
	''' LoadDataInChildDtos to read. It holds Nothing until one of those two has run, so
	''' GetChildDtos and LoadDataInChildDtos need one of them first.
	''' </summary>
	Private m_Dto As PosCommon.dtoVendorInvoice

#End Region

#Region "Class Overrides"

	''' <summary>
	''' A new vendor invoice starts active ("Y").
	''' </summary>
	Public Overrides Sub LoadDefaults()

		' The value goes through the property setter, so a notification is raised only if Activ_YN
		' was not already "Y".
		Activ_YN = "Y"

	End Sub

	''' <summary>
	''' Registers the detail and expense collection instances currently held in the two fields with
	''' the base class's ChildCollections, details first.
	''' </summary>
	Public Overrides Sub LoadNew()

		ChildCollections.Add(m_VendorInvoiceDtls)
		ChildCollections.Add(m_VendorInvoiceExpenses)

	End Sub

	''' <summary>
	''' Only inserted or changed rows, plus those in DeletedItems, go into the transfer object.
	''' This writes into m_Dto, so GetDto creates m_Dto before calling it.
	''' </summary>
	Public Overrides Sub GetChildDtos()

		' Example: five live details, of which one is edited and one is new, plus two in
		' DeletedItems, give an array of four: the edited and new rows first, then the two deleted
		' rows.
		Dim dVendorInvoiceDtls As New List(Of PosCommon.dtoVendorInvoiceDtl)
		' Or is VB's non-short-circuit operator, so both flags are read for every row. The Where
		' still tests each row once, so a row that is both changed and inserted appears only once.
		dVendorInvoiceDtls.AddRange((From d As VendorInvoiceDtl In VendorInvoiceDtls Where d.HasChanges = True Or d.IsInserted = True Select d.GetDto()))
		dVendorInvoiceDtls.AddRange((From d As VendorInvoiceDtl In VendorInvoiceDtls.DeletedItems Select d.GetDto()))
		' An empty list yields a zero-length array, not Nothing. After GetDto the transfer object
		' therefore always has both child arrays, and LoadDataInChildDtos will merge them rather
		' than skip them.
		m_Dto.VendorInvoiceDtls = dVendorInvoiceDtls.ToArray()

		' Expenses are selected by the same rule as details: changed or inserted live rows first,
		' then the rows in DeletedItems.
		Dim dVendorInvoiceExpenses As New List(Of PosCommon.dtoVendorInvoiceExpense)
		dVendorInvoiceExpenses.AddRange((From d As VendorInvoiceExpense In VendorInvoiceExpenses Where d.HasChanges = True Or d.IsInserted = True Select d.GetDto()))
		dVendorInvoiceExpenses.AddRange((From d As VendorInvoiceExpense In VendorInvoiceExpenses.DeletedItems Select d.GetDto()))
		m_Dto.VendorInvoiceExpenses = dVendorInvoiceExpenses.ToArray()

	End Sub

	''' <summary>
	''' Reads the child arrays of whichever transfer object m_Dto holds. LoadDataFromDto calls this
	''' after the header fields are loaded and, when asked, accepted.
	''' </summary>
	Public Overrides Sub LoadDataInChildDtos()

		' A transfer object without a child array leaves the current rows untouched.
		If m_Dto.VendorInvoiceDtls IsNot Nothing Then VendorInvoiceDtls.MergeDtos(m_Dto.VendorInvoiceDtls)
		If m_Dto.VendorInvoiceExpenses IsNot Nothing Then VendorInvoiceExpenses.MergeDtos(m_Dto.VendorInvoiceExpenses)

	End Sub

	''' <summary>
	''' The setter only swaps the field. It does not touch ChildCollections and raises no
	''' notification.
	''' </summary>
	Public Property VendorInvoiceDtls() As VendorInvoiceDtlCollection
		Get
			Return m_VendorInvoiceDtls
		End Get
		Set(value As VendorInvoiceDtlCollection)
			m_VendorInvoiceDtls = value
		End Set
	End Property

	Public Property VendorInvoiceExpenses() As VendorInvoiceExpenseCollection
		Get
			Return m_VendorInvoiceExpenses
		End Get
		Set(value As VendorInvoiceExpenseCollection)
			m_VendorInvoiceExpenses = value
		End Set
	End Property

	''' <summary>
	''' Recomputes Vendor_Invoice_Total_NR from the lines: Qty_NR times Cost_NR for each detail and
	''' Amnt_NR for each expense. Rows whose Activ_YN is "N" are left out, and a missing quantity,
	''' cost or amount counts as 0. Example: details 2 x 3.50 and 1 x 4.00 with a 1.25 expense give
	''' 12.25. VendorInvoiceExpense calls this when an expense amount changes.
	''' </summary>
	Public Sub UpdateTotals()

		' Summed as Decimal, so 3.50-style amounts add exactly. With no rows at all the result is
		' 0, not Nothing, and a stored Nothing total then changes to 0 and notifies.
		Dim TempTotal As Decimal = 0
		For Each line As VendorInvoiceDtl In VendorInvoiceDtls
			' Only exactly "N" excludes a row. Nothing, "" and "Y" all compare unequal to "N", so
			' those rows are counted.
			If line.Activ_YN <> "N" Then
				TempTotal += line.Qty_NR.GetValueOrDefault() * line.Cost_NR.GetValueOrDefault()
			End If
		Next
		For Each expense As VendorInvoiceExpense In VendorInvoiceExpenses
			If expense.Activ_YN <> "N" Then
				TempTotal += expense.Amnt_NR.GetValueOrDefault()
			End If
		Next
		' The setter notifies only when the sum differs from the stored total.
		Vendor_Invoice_Total_NR = TempTotal

	End Sub

#End Region

#Region "Constructors"

	''' <summary>
	''' The child collections must exist before LoadNew, which registers them.
	''' </summary>
	Public Sub New()

		' Both collections are constructed with a reference to this invoice before anything else
		' runs in the constructor.
		Me.m_VendorInvoiceDtls = New VendorInvoiceDtlCollection(Me)
		Me.m_VendorInvoiceExpenses = New VendorInvoiceExpenseCollection(Me)
		LoadNew()

	End Sub

#End Region

#Region "Parent List"

	''' <summary>
	''' Friend, so other types in this assembly can set it without the property. CancelEdit reads it
	''' to drop a new, cancelled invoice from its list.
	''' </summary>
	Friend m_ParentList As VendorInvoiceCollection

	Public Property ParentList As VendorInvoiceCollection
		Get
			Return m_ParentList
		End Get
		Set(value As VendorInvoiceCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Public Overrides"

	''' <summary>
	''' Only the first BeginEdit takes the snapshot that CancelEdit restores.
	''' </summary>
	Public Overrides Sub BeginEdit()

		' Example: BeginEdit, set Status to A, BeginEdit again, set Status to B, then CancelEdit.
		' Status returns to its value from before A, because the second call skipped the copy.
		If Not m_Editing Then

			' Backing fields are copied, not properties. Every data property except DtoGUID is
			' captured here. The detail and expense collections are not captured, so CancelEdit
			' leaves those rows as they are.
			m_OldVendor_Invoice_ID = m_Vendor_Invoice_ID
			m_OldRef_Vendor_Invoice_Sts_CD = m_Ref_Vendor_Invoice_Sts_CD
			m_OldRef_Terms_ID = m_Ref_Terms_ID
			m_OldInvoice_DT = m_Invoice_DT
			m_OldDue_DT = m_Due_DT
			m_OldRemit_To_Name_TX = m_Remit_To_Name_TX
			m_OldRemit_To_Address_ID = m_Remit_To_Address_ID
			m_OldDefault_Address_ID = m_Default_Address_ID
			m_OldComments_TX = m_Comments_TX
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldWarehouse_ID = m_Warehouse_ID
			m_OldVendor_ID = m_Vendor_ID
			m_OldStatus = m_Status
			m_OldRemit_To_Address = m_Remit_To_Address
			m_OldRemit_To_City = m_Remit_To_City
			m_OldRemit_To_State = m_Remit_To_State
			m_OldRemit_To_Zip = m_Remit_To_Zip
			m_OldRemit_To_Country = m_Remit_To_Country
			m_OldVendor_Name_TX = m_Vendor_Name_TX
			m_OldTermName = m_TermName
			m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
			m_OldVendor_Invoice_No_TX = m_Vendor_Invoice_No_TX
			m_OldVendor_PO_TX = m_Vendor_PO_TX
			m_OldVendor_Invoice_Total_NR = m_Vendor_Invoice_Total_NR
			m_OldComplete_DT = m_Complete_DT
			m_OldVendor_Account_TX = m_Vendor_Account_TX
			m_OldPayTo_Vendor_ID = m_PayTo_Vendor_ID
			m_OldImported_YN = m_Imported_YN
		End If

		' Set on every call, after the copy, so the flag is True whether or not the snapshot was
		' taken this time.
		m_Editing = True

	End Sub

	''' <summary>
	''' The restore writes backing fields directly, so no change notifications are raised. A new
	''' object that belongs to a parent list is removed from that list.
	''' </summary>
	Public Overrides Sub CancelEdit()

		' Without a preceding BeginEdit nothing is restored, but the parent-list removal below
		' still runs.
		If m_Editing Then

			m_Vendor_Invoice_ID = m_OldVendor_Invoice_ID
			m_Ref_Vendor_Invoice_Sts_CD = m_OldRef_Vendor_Invoice_Sts_CD
			m_Ref_Terms_ID = m_OldRef_Terms_ID
			m_Invoice_DT = m_OldInvoice_DT
			m_Due_DT = m_OldDue_DT
			m_Remit_To_Name_TX = m_OldRemit_To_Name_TX
			m_Remit_To_Address_ID = m_OldRemit_To_Address_ID
			m_Default_Address_ID = m_OldDefault_Address_ID
			m_Comments_TX = m_OldComments_TX
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Warehouse_ID = m_OldWarehouse_ID
			m_Vendor_ID = m_OldVendor_ID
			m_Status = m_OldStatus
			m_Remit_To_Address = m_OldRemit_To_Address
			m_Remit_To_City = m_OldRemit_To_City
			m_Remit_To_State = m_OldRemit_To_State
			m_Remit_To_Zip = m_OldRemit_To_Zip
			m_Remit_To_Country = m_OldRemit_To_Country
			m_Vendor_Name_TX = m_OldVendor_Name_TX
			m_TermName = m_OldTermName
			m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
			m_Vendor_Invoice_No_TX = m_OldVendor_Invoice_No_TX
			m_Vendor_PO_TX = m_OldVendor_PO_TX
			' The total comes back as the snapshot value. It is not recomputed from the child
			' rows, which CancelEdit leaves unchanged.
			m_Vendor_Invoice_Total_NR = m_OldVendor_Invoice_Total_NR
			m_Complete_DT = m_OldComplete_DT
			m_Vendor_Account_TX = m_OldVendor_Account_TX
			m_PayTo_Vendor_ID = m_OldPayTo_Vendor_ID
			m_Imported_YN = m_OldImported_YN
		End If

		' m_NewObject is a base-class flag. An invoice in a list that is not new stays in that
		' list and only has its fields restored.
		If m_NewObject And m_ParentList IsNot Nothing Then

			m_ParentList.Remove(Me)

		End If

		' Cleared last, so the next BeginEdit takes a fresh snapshot.
		m_Editing = False

	End Sub

#End Region

#Region "Data Properties"


	''' <summary>
	''' Copied to and from the transfer object by GetDto and LoadDataFromDto, and replaced with
	''' Guid.NewGuid in a clone. Unlike the data properties below, its setter never raises a
	''' notification, and it sits outside the edit snapshot.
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


	Private m_Vendor_Invoice_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' Key of the record. PkId returns it boxed, and GetClone copies it unchanged into the clone.
	''' </summary>
	Public Property Vendor_Invoice_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Vendor_Invoice_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Assigns and notifies only on a real change; Nothing and a value count as different.
			If Not Nullable.Equals(value, Me.m_Vendor_Invoice_ID) Then
				Me.m_Vendor_Invoice_ID = value
				Me.NotifyPropertyChanged("Vendor_Invoice_ID")
			End If
		End Set
	End Property


	Private m_Ref_Vendor_Invoice_Sts_CD As String
	Public Property Ref_Vendor_Invoice_Sts_CD() As String
		Get
			Return Me.m_Ref_Vendor_Invoice_Sts_CD
		End Get
		Set(ByVal value As String)
			' VB string comparison counts Nothing and "" as equal, so neither replaces the other.
			If value <> Me.m_Ref_Vendor_Invoice_Sts_CD Then
				Me.m_Ref_Vendor_Invoice_Sts_CD = value
				Me.NotifyPropertyChanged("Ref_Vendor_Invoice_Sts_CD")
			End If
		End Set
	End Property


	Private m_Ref_Terms_ID As System.Nullable(Of Decimal)
	Public Property Ref_Terms_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Ref_Terms_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Ref_Terms_ID) Then
				Me.m_Ref_Terms_ID = value
				Me.NotifyPropertyChanged("Ref_Terms_ID")
			End If
		End Set
	End Property


	Private m_Invoice_DT As System.Nullable(Of DateTime)
	Public Property Invoice_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Invoice_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			' DateTime equality compares ticks and ignores Kind, so a UTC and a local value with
			' the same ticks count as equal. Neither replaces the stored value, and no
			' notification is raised.
			If Not Nullable.Equals(value, Me.m_Invoice_DT) Then
				Me.m_Invoice_DT = value
				Me.NotifyPropertyChanged("Invoice_DT")
			End If
		End Set
	End Property


	Private m_Due_DT As System.Nullable(Of DateTime)
	Public Property Due_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Due_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If Not Nullable.Equals(value, Me.m_Due_DT) Then
				Me.m_Due_DT = value
				Me.NotifyPropertyChanged("Due_DT")
			End If
		End Set
	End Property


	Private m_Remit_To_Name_TX As String
	Public Property Remit_To_Name_TX() As String
		Get
			Return Me.m_Remit_To_Name_TX
		End Get
		Set(ByVal value As String)
			' Example: while the field holds Nothing, assigning "" counts as no change. The field
			' stays Nothing, and GetDto then sends Nothing, not "".
			If value <> Me.m_Remit_To_Name_TX Then
				Me.m_Remit_To_Name_TX = value
				Me.NotifyPropertyChanged("Remit_To_Name_TX")
			End If
		End Set
	End Property


	Private m_Remit_To_Address_ID As System.Nullable(Of Decimal)
	Public Property Remit_To_Address_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Remit_To_Address_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Remit_To_Address_ID) Then
				Me.m_Remit_To_Address_ID = value
				Me.NotifyPropertyChanged("Remit_To_Address_ID")
			End If
		End Set
	End Property


	Private m_Default_Address_ID As System.Nullable(Of Decimal)
	Public Property Default_Address_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Default_Address_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Default_Address_ID) Then
				Me.m_Default_Address_ID = value
				Me.NotifyPropertyChanged("Default_Address_ID")
			End If
		End Set
	End Property


	Private m_Comments_TX As String
	Public Property Comments_TX() As String
		Get
			Return Me.m_Comments_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Comments_TX Then
				Me.m_Comments_TX = value
				Me.NotifyPropertyChanged("Comments_TX")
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
			' The header's own Activ_YN plays no part in UpdateTotals, which reads only the child
			' rows' flags.
			If value <> Me.m_Activ_YN Then
				Me.m_Activ_YN = value
				Me.NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property


	Private m_Warehouse_ID As System.Nullable(Of Decimal)
	Public Property Warehouse_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Warehouse_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Warehouse_ID) Then
				Me.m_Warehouse_ID = value
				Me.NotifyPropertyChanged("Warehouse_ID")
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


	Private m_Status As String
	Public Property Status() As String
		Get
			Return Me.m_Status
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Status Then
				Me.m_Status = value
				Me.NotifyPropertyChanged("Status")
			End If
		End Set
	End Property


	Private m_Remit_To_Address As String
	Public Property Remit_To_Address() As String
		Get
			Return Me.m_Remit_To_Address
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Remit_To_Address Then
				Me.m_Remit_To_Address = value
				Me.NotifyPropertyChanged("Remit_To_Address")
			End If
		End Set
	End Property


	Private m_Remit_To_City As String
	Public Property Remit_To_City() As String
		Get
			Return Me.m_Remit_To_City
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Remit_To_City Then
				Me.m_Remit_To_City = value
				Me.NotifyPropertyChanged("Remit_To_City")
			End If
		End Set
	End Property


	Private m_Remit_To_State As String
	Public Property Remit_To_State() As String
		Get
			Return Me.m_Remit_To_State
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Remit_To_State Then
				Me.m_Remit_To_State = value
				Me.NotifyPropertyChanged("Remit_To_State")
			End If
		End Set
	End Property


	Private m_Remit_To_Zip As String
	Public Property Remit_To_Zip() As String
		Get
			Return Me.m_Remit_To_Zip
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Remit_To_Zip Then
				Me.m_Remit_To_Zip = value
				Me.NotifyPropertyChanged("Remit_To_Zip")
			End If
		End Set
	End Property


	Private m_Remit_To_Country As String
	Public Property Remit_To_Country() As String
		Get
			Return Me.m_Remit_To_Country
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Remit_To_Country Then
				Me.m_Remit_To_Country = value
				Me.NotifyPropertyChanged("Remit_To_Country")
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


	Private m_TermName As String
	Public Property TermName() As String
		Get
			Return Me.m_TermName
		End Get
		Set(ByVal value As String)
			If value <> Me.m_TermName Then
				Me.m_TermName = value
				Me.NotifyPropertyChanged("TermName")
			End If
		End Set
	End Property


	Private m_Warehouse_Name_TX As String
	Public Property Warehouse_Name_TX() As String
		Get
			Return Me.m_Warehouse_Name_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Warehouse_Name_TX Then
				Me.m_Warehouse_Name_TX = value
				Me.NotifyPropertyChanged("Warehouse_Name_TX")
			End If
		End Set
	End Property


	Private m_Vendor_Invoice_No_TX As String
	Public Property Vendor_Invoice_No_TX() As String
		Get
			Return Me.m_Vendor_Invoice_No_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Vendor_Invoice_No_TX Then
				Me.m_Vendor_Invoice_No_TX = value
				Me.NotifyPropertyChanged("Vendor_Invoice_No_TX")
			End If
		End Set
	End Property


	Private m_Vendor_PO_TX As String
	Public Property Vendor_PO_TX() As String
		Get
			Return Me.m_Vendor_PO_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Vendor_PO_TX Then
				Me.m_Vendor_PO_TX = value
				Me.NotifyPropertyChanged("Vendor_PO_TX")
			End If
		End Set
	End Property


	''' <summary>
	''' Written by UpdateTotals, by LoadDataFromDto from the transfer object, and restored directly
	''' by CancelEdit.
	''' </summary>
	Private m_Vendor_Invoice_Total_NR As System.Nullable(Of Decimal)
	Public Property Vendor_Invoice_Total_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Vendor_Invoice_Total_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Decimal equality ignores scale: 12.25 and 12.250 are equal. A recomputed total that
			' differs only in trailing zeros keeps the stored value and raises nothing.
			If Not Nullable.Equals(value, Me.m_Vendor_Invoice_Total_NR) Then
				Me.m_Vendor_Invoice_Total_NR = value
				Me.NotifyPropertyChanged("Vendor_Invoice_Total_NR")
			End If
		End Set
	End Property


	Private m_Complete_DT As System.Nullable(Of DateTime)
	Public Property Complete_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Complete_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If Not Nullable.Equals(value, Me.m_Complete_DT) Then
				Me.m_Complete_DT = value
				Me.NotifyPropertyChanged("Complete_DT")
			End If
		End Set
	End Property


	Private m_Vendor_Account_TX As String
	Public Property Vendor_Account_TX() As String
		Get
			Return Me.m_Vendor_Account_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Vendor_Account_TX Then
				Me.m_Vendor_Account_TX = value
				Me.NotifyPropertyChanged("Vendor_Account_TX")
			End If
		End Set
	End Property


	Private m_PayTo_Vendor_ID As System.Nullable(Of Decimal)
	Public Property PayTo_Vendor_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_PayTo_Vendor_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_PayTo_Vendor_ID) Then
				Me.m_PayTo_Vendor_ID = value
				Me.NotifyPropertyChanged("PayTo_Vendor_ID")
			End If
		End Set
	End Property


	Private m_Imported_YN As String
	Public Property Imported_YN() As String
		Get
			Return Me.m_Imported_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Imported_YN Then
				Me.m_Imported_YN = value
				Me.NotifyPropertyChanged("Imported_YN")
			End If
		End Set
	End Property


	''' <summary>
	''' The BeginEdit snapshot.
	''' </summary>
	Private m_OldVendor_Invoice_ID As System.Nullable(Of Decimal)
	Private m_OldRef_Vendor_Invoice_Sts_CD As String
	Private m_OldRef_Terms_ID As System.Nullable(Of Decimal)
	Private m_OldInvoice_DT As System.Nullable(Of DateTime)
	Private m_OldDue_DT As System.Nullable(Of DateTime)
	Private m_OldRemit_To_Name_TX As String
	Private m_OldRemit_To_Address_ID As System.Nullable(Of Decimal)
	Private m_OldDefault_Address_ID As System.Nullable(Of Decimal)
	Private m_OldComments_TX As String
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
	Private m_OldVendor_ID As System.Nullable(Of Decimal)
	Private m_OldStatus As String
	Private m_OldRemit_To_Address As String
	Private m_OldRemit_To_City As String
	Private m_OldRemit_To_State As String
	Private m_OldRemit_To_Zip As String
	Private m_OldRemit_To_Country As String
	Private m_OldVendor_Name_TX As String
	Private m_OldTermName As String
	Private m_OldWarehouse_Name_TX As String
	Private m_OldVendor_Invoice_No_TX As String
	Private m_OldVendor_PO_TX As String
	Private m_OldVendor_Invoice_Total_NR As System.Nullable(Of Decimal)
	Private m_OldComplete_DT As System.Nullable(Of DateTime)
	Private m_OldVendor_Account_TX As String
	Private m_OldPayTo_Vendor_ID As System.Nullable(Of Decimal)
	Private m_OldImported_YN As String


	''' <summary>
	''' When Vendor_Invoice_ID has no value, boxing returns Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			' A Nullable holding a value boxes as a plain Decimal, not as a boxed Nullable.
			Return Me.Vendor_Invoice_ID
		End Get
	End Property

#End Region

#Region "Dto Methods"

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoVendorInvoice)
		' This overload always accepts the loaded values as the new baseline.
		LoadDataFromDto(dto, True)
	End Sub


	''' <summary>
	''' Values are loaded inside StartDataLoad/EndDataLoad, so no notification is raised; then
	''' AcceptChanges makes them the baseline. Child rows are merged last.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoVendorInvoice, ByVal Accept As Boolean)

		' Called before anything else. A Nothing dto throws at the first field read, after
		' StartDataLoad has run and before EndDataLoad is reached.
		StartDataLoad()

		' Stored before the field copy so that LoadDataInChildDtos, at the end, reads this same
		' object's child arrays. It also replaces any object an earlier GetDto built.
		m_Dto = dto

		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
		' Each value goes through its setter, so values equal to the current ones are skipped, and
		' a Nothing or "" string leaves the other in place.
		Me.Vendor_Invoice_ID = dto.Vendor_Invoice_ID
		Me.Ref_Vendor_Invoice_Sts_CD = dto.Ref_Vendor_Invoice_Sts_CD
		Me.Ref_Terms_ID = dto.Ref_Terms_ID
		Me.Invoice_DT = dto.Invoice_DT
		Me.Due_DT = dto.Due_DT
		Me.Remit_To_Name_TX = dto.Remit_To_Name_TX
		Me.Remit_To_Address_ID = dto.Remit_To_Address_ID
		Me.Default_Address_ID = dto.Default_Address_ID
		Me.Comments_TX = dto.Comments_TX
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN
		Me.Warehouse_ID = dto.Warehouse_ID
		Me.Vendor_ID = dto.Vendor_ID
		Me.Status = dto.Status
		Me.Remit_To_Address = dto.Remit_To_Address
		Me.Remit_To_City = dto.Remit_To_City
		Me.Remit_To_State = dto.Remit_To_State
		Me.Remit_To_Zip = dto.Remit_To_Zip
		Me.Remit_To_Country = dto.Remit_To_Country
		Me.Vendor_Name_TX = dto.Vendor_Name_TX
		Me.TermName = dto.TermName
		Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
		Me.Vendor_Invoice_No_TX = dto.Vendor_Invoice_No_TX
		Me.Vendor_PO_TX = dto.Vendor_PO_TX
		Me.Vendor_Invoice_Total_NR = dto.Vendor_Invoice_Total_NR
		Me.Complete_DT = dto.Complete_DT
		Me.Vendor_Account_TX = dto.Vendor_Account_TX
		Me.PayTo_Vendor_ID = dto.PayTo_Vendor_ID
		Me.Imported_YN = dto.Imported_YN

		EndDataLoad()

		' Runs before LoadDataInChildDtos, so AcceptChanges is called before the child rows are
		' merged.
		If Accept Then
			AcceptChanges()
		End If

		' The merge runs after EndDataLoad, outside the load block.
		LoadDataInChildDtos()

	End Sub


	''' <summary>
	''' Builds a new transfer object on each call and keeps it in m_Dto, because GetChildDtos writes
	''' its child arrays into that field. The returned object is the same instance m_Dto holds until
	''' the next GetDto or LoadDataFromDto.
	''' </summary>
	Public Function GetDto() As PosCommon.dtoVendorInvoice

		m_Dto = New PosCommon.dtoVendorInvoice()

		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted

		' An inserted record is sent with IsInserted and without the HasChanges flag.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			' For an existing record without changes, neither IsInserted nor HasChanges is set
			' here.
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If

		m_Dto.Vendor_Invoice_ID = Me.Vendor_Invoice_ID
		m_Dto.Ref_Vendor_Invoice_Sts_CD = Me.Ref_Vendor_Invoice_Sts_CD
		m_Dto.Ref_Terms_ID = Me.Ref_Terms_ID
		m_Dto.Invoice_DT = Me.Invoice_DT
		m_Dto.Due_DT = Me.Due_DT
		m_Dto.Remit_To_Name_TX = Me.Remit_To_Name_TX
		m_Dto.Remit_To_Address_ID = Me.Remit_To_Address_ID
		m_Dto.Default_Address_ID = Me.Default_Address_ID
		m_Dto.Comments_TX = Me.Comments_TX
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Warehouse_ID = Me.Warehouse_ID
		m_Dto.Vendor_ID = Me.Vendor_ID
		m_Dto.Status = Me.Status
		m_Dto.Remit_To_Address = Me.Remit_To_Address
		m_Dto.Remit_To_City = Me.Remit_To_City
		m_Dto.Remit_To_State = Me.Remit_To_State
		m_Dto.Remit_To_Zip = Me.Remit_To_Zip
		m_Dto.Remit_To_Country = Me.Remit_To_Country
		m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
		m_Dto.TermName = Me.TermName
		m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
		m_Dto.Vendor_Invoice_No_TX = Me.Vendor_Invoice_No_TX
		m_Dto.Vendor_PO_TX = Me.Vendor_PO_TX
		m_Dto.Vendor_Invoice_Total_NR = Me.Vendor_Invoice_Total_NR
		m_Dto.Complete_DT = Me.Complete_DT
		m_Dto.Vendor_Account_TX = Me.Vendor_Account_TX
		m_Dto.PayTo_Vendor_ID = Me.PayTo_Vendor_ID
		m_Dto.Imported_YN = Me.Imported_YN

		' Called after the header fields, so the child arrays land on this same m_Dto. Both arrays
		' are always assigned, even if they are empty.
		GetChildDtos()

		Return m_Dto

	End Function


	''' <summary>
	''' The clone gets its own DtoGUID. Child rows, IsDeleted, ParentList and the edit snapshot are not
	''' copied.
	''' </summary>
	Public Function GetClone() As VendorInvoice

		' The constructor gives the clone its own empty detail and expense collections and
		' registers them through LoadNew.
		Dim Clone As VendorInvoice = New VendorInvoice()

		Clone.DtoGUID = Guid.NewGuid()
		' The key is copied as well, so the clone carries the source's Vendor_Invoice_ID. Each
		' assignment goes through the clone's setters, so every value that differs from the
		' clone's starting value raises a notification.
		Clone.Vendor_Invoice_ID = Me.Vendor_Invoice_ID
		Clone.Ref_Vendor_Invoice_Sts_CD = Me.Ref_Vendor_Invoice_Sts_CD
		Clone.Ref_Terms_ID = Me.Ref_Terms_ID
		Clone.Invoice_DT = Me.Invoice_DT
		Clone.Due_DT = Me.Due_DT
		Clone.Remit_To_Name_TX = Me.Remit_To_Name_TX
		Clone.Remit_To_Address_ID = Me.Remit_To_Address_ID
		Clone.Default_Address_ID = Me.Default_Address_ID
		Clone.Comments_TX = Me.Comments_TX
		Clone.Creat_DT = Me.Creat_DT
		Clone.Creat_BY = Me.Creat_BY
		Clone.Mod_DT = Me.Mod_DT
		Clone.Mod_BY = Me.Mod_BY
		Clone.Activ_YN = Me.Activ_YN
		Clone.Warehouse_ID = Me.Warehouse_ID
		Clone.Vendor_ID = Me.Vendor_ID
		Clone.Status = Me.Status
		Clone.Remit_To_Address = Me.Remit_To_Address
		Clone.Remit_To_City = Me.Remit_To_City
		Clone.Remit_To_State = Me.Remit_To_State
		Clone.Remit_To_Zip = Me.Remit_To_Zip
		Clone.Remit_To_Country = Me.Remit_To_Country
		Clone.Vendor_Name_TX = Me.Vendor_Name_TX
		Clone.TermName = Me.TermName
		Clone.Warehouse_Name_TX = Me.Warehouse_Name_TX
		Clone.Vendor_Invoice_No_TX = Me.Vendor_Invoice_No_TX
		Clone.Vendor_PO_TX = Me.Vendor_PO_TX
		Clone.Vendor_Invoice_Total_NR = Me.Vendor_Invoice_Total_NR
		Clone.Complete_DT = Me.Complete_DT
		Clone.Vendor_Account_TX = Me.Vendor_Account_TX
		Clone.PayTo_Vendor_ID = Me.PayTo_Vendor_ID
		Clone.Imported_YN = Me.Imported_YN

		' AcceptChanges is not called here, so the copied values are not made a baseline by this
		' method.
		Return Clone

	End Function


#End Region

End Class
