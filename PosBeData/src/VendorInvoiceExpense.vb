' Holds one expense line of a vendor invoice as an editable business object whose values move to
' and from a dtoVendorInvoiceExpense. Each column has three copies: the current field behind its
' public property, an Old copy that BeginEdit saves and CancelEdit restores, and an Org copy that
' AcceptChanges sets and the Original* properties expose. LoadDataFromDto fills the properties and
' by default accepts them as the baseline. GetDto builds a fresh DTO from the current values and
' marks it as inserted or changed. When Validate runs for Amnt_NR, the owning invoice is reached
' through ParentList and asked to update its totals.
Imports GalriVik
Imports PosCommon

''' <summary>
''' Every setter compares before assigning, so a property change notification is raised only when
''' the stored value actually changes, and writing the same value again does nothing.
''' </summary>
Public Class VendorInvoiceExpense
	Inherits BaseBizDataObject

	''' <summary>
	''' Identity shared with the DTO: LoadDataFromDto copies it from the DTO and GetDto writes it
	''' back, so a DTO that comes back can be matched to this object.
	''' </summary>
	Private m_DtoGUID As System.Guid
	''' <summary>
	''' Last DTO loaded or built; GetDto replaces it with a new instance on every call.
	''' </summary>
	Private m_Dto As dtoVendorInvoiceExpense
	Private m_Vendor_Invoice_Expense_ID As System.Nullable(Of Decimal)
	Private m_Vendor_Invoice_ID As System.Nullable(Of Decimal)
	Private m_Ref_Vendor_Invoice_Expense_CD As String
	Private m_Amnt_NR As System.Nullable(Of Decimal)
	Private m_Creat_DT As System.Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As System.Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Accounting_Dept_ID As System.Nullable(Of Decimal)
	Private m_Accounting_Dept_Name_TX As String
	Private m_Expense_Name_TX As String
	Private m_Accounting_Account_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' Snapshot taken by BeginEdit and written back by CancelEdit; no property exposes these Old
	''' fields.
	''' </summary>
	Private m_OldVendor_Invoice_Expense_ID As System.Nullable(Of Decimal)
	Private m_OldVendor_Invoice_ID As System.Nullable(Of Decimal)
	Private m_OldRef_Vendor_Invoice_Expense_CD As String
	Private m_OldAmnt_NR As System.Nullable(Of Decimal)
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldAccounting_Dept_ID As System.Nullable(Of Decimal)
	Private m_OldAccounting_Dept_Name_TX As String
	Private m_OldExpense_Name_TX As String
	Private m_OldAccounting_Account_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' Baseline set by AcceptChanges and returned by the Original* properties; these stay Nothing
	''' until AcceptChanges first runs.
	''' </summary>
	Private m_OrgVendor_Invoice_Expense_ID As System.Nullable(Of Decimal)
	Private m_OrgVendor_Invoice_ID As System.Nullable(Of Decimal)
	Private m_OrgRef_Vendor_Invoice_Expense_CD As String
	Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
	Private m_OrgCreat_DT As System.Nullable(Of DateTime)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As System.Nullable(Of DateTime)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgAccounting_Dept_ID As System.Nullable(Of Decimal)
	Private m_OrgAccounting_Dept_Name_TX As String
	Private m_OrgExpense_Name_TX As String
	Private m_OrgAccounting_Account_ID As System.Nullable(Of Decimal)

	''' <summary>
	''' Owning collection: CancelEdit removes a new object from it, and Validate goes through it to
	''' reach the invoice whose totals depend on this amount.
	''' </summary>
	Friend m_ParentList As VendorInvoiceExpenseCollection

	''' <summary>
	''' Goes through the Activ_YN setter, so a notification is raised only when the current value is
	''' not already "Y".
	''' </summary>
	Public Overrides Sub LoadDefaults()
		Me.Activ_YN = "Y"
	End Sub

	Protected Overrides Sub Validate(ByVal prop As String)
		MyBase.Validate(prop)

		' The flag is only ever set here, on the first validation, and is never cleared in this
		' class.
		If Not Me.m_RequiredFieldsInitiallized Then
			Me.m_RequiredFieldsInitiallized = True
		End If

		' Only the amount affects invoice totals, so only this property triggers a recompute; when
		' the list has no ParentVendorInvoice, nothing is updated.
		If prop = "Amnt_NR" Then
			If (ParentList.ParentVendorInvoice IsNot Nothing) Then
				ParentList.ParentVendorInvoice.UpdateTotals()
			End If
		End If
	End Sub

	''' <summary>
	''' Unlike the column constructor, this one runs LoadNew for a fresh, unsaved expense.
	''' </summary>
	Public Sub New()
		LoadNew()
	End Sub

	''' <summary>
	''' Stores each column straight into its field, bypassing the setters, so no change notification
	''' is raised and LoadNew does not run; the Old and Org copies stay Nothing until BeginEdit or
	''' AcceptChanges fills them.
	''' </summary>
	Public Sub New(
		nVendor_Invoice_Expense_ID As System.Nullable(Of Decimal),
		nVendor_Invoice_ID As System.Nullable(Of Decimal),
		nRef_Vendor_Invoice_Expense_CD As String,
		nAmnt_NR As System.Nullable(Of Decimal),
		nCreat_DT As System.Nullable(Of DateTime),
		nCreat_BY As String,
		nMod_DT As System.Nullable(Of DateTime),
		nMod_BY As String,
		nActiv_YN As String,
		nAccounting_Dept_ID As System.Nullable(Of Decimal),
		nAccounting_Dept_Name_TX As String,
		nExpense_Name_TX As String,
		nAccounting_Account_ID As System.Nullable(Of Decimal)
	)
		m_Vendor_Invoice_Expense_ID = nVendor_Invoice_Expense_ID
		m_Vendor_Invoice_ID = nVendor_Invoice_ID
		m_Ref_Vendor_Invoice_Expense_CD = nRef_Vendor_Invoice_Expense_CD
		m_Amnt_NR = nAmnt_NR
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Accounting_Dept_ID = nAccounting_Dept_ID
		m_Accounting_Dept_Name_TX = nAccounting_Dept_Name_TX
		m_Expense_Name_TX = nExpense_Name_TX
		m_Accounting_Account_ID = nAccounting_Account_ID
	End Sub

	''' <summary>
	''' Setting this only stores the reference; it does not add the expense to the collection.
	''' </summary>
	Public Property ParentList As VendorInvoiceExpenseCollection
		Get
			Return m_ParentList
		End Get

		Set(value As VendorInvoiceExpenseCollection)
			m_ParentList = value
		End Set
	End Property

	''' <summary>
	''' The current values become the new baseline before the base class runs, so right after this
	''' call each Original* property equals its current property.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		Me.m_OrgVendor_Invoice_Expense_ID = Me.m_Vendor_Invoice_Expense_ID
		Me.m_OrgVendor_Invoice_ID = Me.m_Vendor_Invoice_ID
		Me.m_OrgRef_Vendor_Invoice_Expense_CD = Me.m_Ref_Vendor_Invoice_Expense_CD
		Me.m_OrgAmnt_NR = Me.m_Amnt_NR
		Me.m_OrgCreat_DT = Me.m_Creat_DT
		Me.m_OrgCreat_BY = Me.m_Creat_BY
		Me.m_OrgMod_DT = Me.m_Mod_DT
		Me.m_OrgMod_BY = Me.m_Mod_BY
		Me.m_OrgActiv_YN = Me.m_Activ_YN
		Me.m_OrgAccounting_Dept_ID = Me.m_Accounting_Dept_ID
		Me.m_OrgAccounting_Dept_Name_TX = Me.m_Accounting_Dept_Name_TX
		Me.m_OrgExpense_Name_TX = Me.m_Expense_Name_TX
		Me.m_OrgAccounting_Account_ID = Me.m_Accounting_Account_ID
		MyBase.AcceptChanges()
	End Sub

	''' <summary>
	''' The snapshot is taken only when no edit is open, so a second BeginEdit before CancelEdit
	''' keeps the first snapshot and a cancel returns to the state before the outer edit.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If Not Me.m_Editing Then
			Me.m_OldVendor_Invoice_Expense_ID = Me.m_Vendor_Invoice_Expense_ID
			Me.m_OldVendor_Invoice_ID = Me.m_Vendor_Invoice_ID
			Me.m_OldRef_Vendor_Invoice_Expense_CD = Me.m_Ref_Vendor_Invoice_Expense_CD
			Me.m_OldAmnt_NR = Me.m_Amnt_NR
			Me.m_OldCreat_DT = Me.m_Creat_DT
			Me.m_OldCreat_BY = Me.m_Creat_BY
			Me.m_OldMod_DT = Me.m_Mod_DT
			Me.m_OldMod_BY = Me.m_Mod_BY
			Me.m_OldActiv_YN = Me.m_Activ_YN
			Me.m_OldAccounting_Dept_ID = Me.m_Accounting_Dept_ID
			Me.m_OldAccounting_Dept_Name_TX = Me.m_Accounting_Dept_Name_TX
			Me.m_OldExpense_Name_TX = Me.m_Expense_Name_TX
			Me.m_OldAccounting_Account_ID = Me.m_Accounting_Account_ID
		End If
		Me.m_Editing = True
	End Sub

	Public Overrides Sub CancelEdit()
		' Values are written back into the fields directly, so no change notification is raised
		' for any restored column.
		If Me.m_Editing Then
			Me.m_Vendor_Invoice_Expense_ID = Me.m_OldVendor_Invoice_Expense_ID
			Me.m_Vendor_Invoice_ID = Me.m_OldVendor_Invoice_ID
			Me.m_Ref_Vendor_Invoice_Expense_CD = Me.m_OldRef_Vendor_Invoice_Expense_CD
			Me.m_Amnt_NR = Me.m_OldAmnt_NR
			Me.m_Creat_DT = Me.m_OldCreat_DT
			Me.m_Creat_BY = Me.m_OldCreat_BY
			Me.m_Mod_DT = Me.m_OldMod_DT
			Me.m_Mod_BY = Me.m_OldMod_BY
			Me.m_Activ_YN = Me.m_OldActiv_YN
			Me.m_Accounting_Dept_ID = Me.m_OldAccounting_Dept_ID
			Me.m_Accounting_Dept_Name_TX = Me.m_OldAccounting_Dept_Name_TX
			Me.m_Expense_Name_TX = Me.m_OldExpense_Name_TX
			Me.m_Accounting_Account_ID = Me.m_OldAccounting_Account_ID
		End If
		' A new object is removed from its list even when no edit was open, so cancelling an added
		' expense drops it from the collection.
		If Me.m_NewObject Then
			If Not Me.m_ParentList Is Nothing Then
				Me.m_ParentList.Remove(Me)
			End If
		End If
		Me.m_Editing = False
	End Sub

	Public Property DtoGUID As System.Guid
		Get
			Return Me.m_DtoGUID
		End Get
		Set(value As System.Guid)
			Me.m_DtoGUID = value
		End Set
	End Property

	''' <summary>
	''' Returns Nothing when unset, otherwise the same value wrapped in a new Nullable; the nullable
	''' getters below follow this pattern.
	''' </summary>
	Public Property Vendor_Invoice_Expense_ID As System.Nullable(Of Decimal)
		Get
			If Not Me.m_Vendor_Invoice_Expense_ID.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Vendor_Invoice_Expense_ID)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' The three branches cover unset to set, set to unset, and one value to a different
			' one; when both are Nothing, or Equals finds the same decimal, nothing is written.
			' Example: stored 10 and Value 10 match no branch, while Value 12 takes the third.
			If Value.HasValue And (Not Me.m_Vendor_Invoice_Expense_ID.HasValue) Then
				Me.m_Vendor_Invoice_Expense_ID = Value
				Me.NotifyPropertyChanged("Vendor_Invoice_Expense_ID")
			ElseIf Me.m_Vendor_Invoice_Expense_ID.HasValue And Not Value.HasValue Then
				Me.m_Vendor_Invoice_Expense_ID = Value
				Me.NotifyPropertyChanged("Vendor_Invoice_Expense_ID")
			ElseIf Value.HasValue AndAlso Me.m_Vendor_Invoice_Expense_ID.HasValue AndAlso Not Value.Equals(Me.m_Vendor_Invoice_Expense_ID) Then
				Me.m_Vendor_Invoice_Expense_ID = Value
				Me.NotifyPropertyChanged("Vendor_Invoice_Expense_ID")
			End If
		End Set
	End Property

	Public Property Vendor_Invoice_ID As System.Nullable(Of Decimal)
		Get
			If Not Me.m_Vendor_Invoice_ID.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Vendor_Invoice_ID)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue And (Not Me.m_Vendor_Invoice_ID.HasValue) Then
				Me.m_Vendor_Invoice_ID = Value
				Me.NotifyPropertyChanged("Vendor_Invoice_ID")
			ElseIf Me.m_Vendor_Invoice_ID.HasValue And Not Value.HasValue Then
				Me.m_Vendor_Invoice_ID = Value
				Me.NotifyPropertyChanged("Vendor_Invoice_ID")
			ElseIf Value.HasValue AndAlso Me.m_Vendor_Invoice_ID.HasValue AndAlso Not Value.Equals(Me.m_Vendor_Invoice_ID) Then
				Me.m_Vendor_Invoice_ID = Value
				Me.NotifyPropertyChanged("Vendor_Invoice_ID")
			End If
		End Set
	End Property

	Public Property Ref_Vendor_Invoice_Expense_CD As String
		Get
			Return Me.m_Ref_Vendor_Invoice_Expense_CD
		End Get
		Set(ByVal Value As String)
			' Nothing and "" count as the same unset value, so switching between them matches no
			' branch and leaves the field unchanged. Non-empty values are compared with
			' String.Equals, which is ordinal and case-sensitive, so "abc" to "ABC" counts as a
			' change.
			If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Ref_Vendor_Invoice_Expense_CD) Then
				Me.m_Ref_Vendor_Invoice_Expense_CD = Value
				Me.NotifyPropertyChanged("Ref_Vendor_Invoice_Expense_CD")
			ElseIf (Not String.IsNullOrEmpty(Me.m_Ref_Vendor_Invoice_Expense_CD)) And String.IsNullOrEmpty(Value) Then
				Me.m_Ref_Vendor_Invoice_Expense_CD = Value
				Me.NotifyPropertyChanged("Ref_Vendor_Invoice_Expense_CD")
			ElseIf (Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(Me.m_Ref_Vendor_Invoice_Expense_CD)) AndAlso Not Value.Equals(Me.m_Ref_Vendor_Invoice_Expense_CD) Then
				Me.m_Ref_Vendor_Invoice_Expense_CD = Value
				Me.NotifyPropertyChanged("Ref_Vendor_Invoice_Expense_CD")
			End If
		End Set
	End Property

	Public Property Amnt_NR As System.Nullable(Of Decimal)
		Get
			If Not Me.m_Amnt_NR.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Amnt_NR)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' Decimal equality ignores trailing zeros, so replacing a stored 25 with 25.00 matches
			' no branch, raises no notification and keeps 25 in the field.
			If Value.HasValue And (Not Me.m_Amnt_NR.HasValue) Then
				Me.m_Amnt_NR = Value
				Me.NotifyPropertyChanged("Amnt_NR")
			ElseIf Me.m_Amnt_NR.HasValue And Not Value.HasValue Then
				Me.m_Amnt_NR = Value
				Me.NotifyPropertyChanged("Amnt_NR")
			ElseIf Value.HasValue AndAlso Me.m_Amnt_NR.HasValue AndAlso Not Value.Equals(Me.m_Amnt_NR) Then
				Me.m_Amnt_NR = Value
				Me.NotifyPropertyChanged("Amnt_NR")
			End If
		End Set
	End Property

	Public Property Creat_DT As System.Nullable(Of DateTime)
		Get
			If Not Me.m_Creat_DT.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of DateTime)(Me.m_Creat_DT)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of DateTime))
			' DateTime equality compares ticks only, so the same instant with a different Kind is
			' not treated as a change and the old Kind is kept.
			If Value.HasValue And (Not Me.m_Creat_DT.HasValue) Then
				Me.m_Creat_DT = Value
				Me.NotifyPropertyChanged("Creat_DT")
			ElseIf Me.m_Creat_DT.HasValue And Not Value.HasValue Then
				Me.m_Creat_DT = Value
				Me.NotifyPropertyChanged("Creat_DT")
			ElseIf Value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Not Value.Equals(Me.m_Creat_DT) Then
				Me.m_Creat_DT = Value
				Me.NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property

	Public Property Creat_BY As String
		Get
			Return Me.m_Creat_BY
		End Get
		Set(ByVal Value As String)
			' Same null-or-empty rule as the other text columns, so clearing an already empty
			' creator to Nothing is silent.
			If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
				Me.m_Creat_BY = Value
				Me.NotifyPropertyChanged("Creat_BY")
			ElseIf (Not String.IsNullOrEmpty(Me.m_Creat_BY)) And String.IsNullOrEmpty(Value) Then
				Me.m_Creat_BY = Value
				Me.NotifyPropertyChanged("Creat_BY")
			ElseIf (Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(Me.m_Creat_BY)) AndAlso Not Value.Equals(Me.m_Creat_BY) Then
				Me.m_Creat_BY = Value
				Me.NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property

	Public Property Mod_DT As System.Nullable(Of DateTime)
		Get
			If Not Me.m_Mod_DT.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of DateTime)(Me.m_Mod_DT)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of DateTime))
			If Value.HasValue And (Not Me.m_Mod_DT.HasValue) Then
				Me.m_Mod_DT = Value
				Me.NotifyPropertyChanged("Mod_DT")
			ElseIf Me.m_Mod_DT.HasValue And Not Value.HasValue Then
				Me.m_Mod_DT = Value
				Me.NotifyPropertyChanged("Mod_DT")
			ElseIf Value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not Value.Equals(Me.m_Mod_DT) Then
				Me.m_Mod_DT = Value
				Me.NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property

	Public Property Mod_BY As String
		Get
			Return Me.m_Mod_BY
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
				Me.m_Mod_BY = Value
				Me.NotifyPropertyChanged("Mod_BY")
			ElseIf (Not String.IsNullOrEmpty(Me.m_Mod_BY)) And String.IsNullOrEmpty(Value) Then
				Me.m_Mod_BY = Value
				Me.NotifyPropertyChanged("Mod_BY")
			ElseIf (Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(Me.m_Mod_BY)) AndAlso Not Value.Equals(Me.m_Mod_BY) Then
				Me.m_Mod_BY = Value
				Me.NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property

	Public Property Activ_YN As String
		Get
			Return Me.m_Activ_YN
		End Get
		Set(ByVal Value As String)
			' Because an equal value is ignored, LoadDefaults or a DTO writing "Y" over an
			' existing "Y" raises nothing, while "y" over "Y" counts as a change.
			If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
				Me.m_Activ_YN = Value
				Me.NotifyPropertyChanged("Activ_YN")
			ElseIf (Not String.IsNullOrEmpty(Me.m_Activ_YN)) And String.IsNullOrEmpty(Value) Then
				Me.m_Activ_YN = Value
				Me.NotifyPropertyChanged("Activ_YN")
			ElseIf (Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(Me.m_Activ_YN)) AndAlso Not Value.Equals(Me.m_Activ_YN) Then
				Me.m_Activ_YN = Value
				Me.NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property

	Public Property Accounting_Dept_ID As System.Nullable(Of Decimal)
		Get
			If Not Me.m_Accounting_Dept_ID.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Accounting_Dept_ID)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue And (Not Me.m_Accounting_Dept_ID.HasValue) Then
				Me.m_Accounting_Dept_ID = Value
				Me.NotifyPropertyChanged("Accounting_Dept_ID")
			ElseIf Me.m_Accounting_Dept_ID.HasValue And Not Value.HasValue Then
				Me.m_Accounting_Dept_ID = Value
				Me.NotifyPropertyChanged("Accounting_Dept_ID")
			ElseIf Value.HasValue AndAlso Me.m_Accounting_Dept_ID.HasValue AndAlso Not Value.Equals(Me.m_Accounting_Dept_ID) Then
				Me.m_Accounting_Dept_ID = Value
				Me.NotifyPropertyChanged("Accounting_Dept_ID")
			End If
		End Set
	End Property

	Public Property Accounting_Dept_Name_TX As String
		Get
			Return Me.m_Accounting_Dept_Name_TX
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Accounting_Dept_Name_TX) Then
				Me.m_Accounting_Dept_Name_TX = Value
				Me.NotifyPropertyChanged("Accounting_Dept_Name_TX")
			ElseIf (Not String.IsNullOrEmpty(Me.m_Accounting_Dept_Name_TX)) And String.IsNullOrEmpty(Value) Then
				Me.m_Accounting_Dept_Name_TX = Value
				Me.NotifyPropertyChanged("Accounting_Dept_Name_TX")
			ElseIf (Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(Me.m_Accounting_Dept_Name_TX)) AndAlso Not Value.Equals(Me.m_Accounting_Dept_Name_TX) Then
				Me.m_Accounting_Dept_Name_TX = Value
				Me.NotifyPropertyChanged("Accounting_Dept_Name_TX")
			End If
		End Set
	End Property

	Public Property Expense_Name_TX As String
		Get
			Return Me.m_Expense_Name_TX
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Expense_Name_TX) Then
				Me.m_Expense_Name_TX = Value
				Me.NotifyPropertyChanged("Expense_Name_TX")
			ElseIf (Not String.IsNullOrEmpty(Me.m_Expense_Name_TX)) And String.IsNullOrEmpty(Value) Then
				Me.m_Expense_Name_TX = Value
				Me.NotifyPropertyChanged("Expense_Name_TX")
			ElseIf (Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(Me.m_Expense_Name_TX)) AndAlso Not Value.Equals(Me.m_Expense_Name_TX) Then
				Me.m_Expense_Name_TX = Value
				Me.NotifyPropertyChanged("Expense_Name_TX")
			End If
		End Set
	End Property

	''' <summary>
	''' Same rule as the other decimal columns: the value is replaced only when it is newly set,
	''' cleared, or numerically different.
	''' </summary>
	Public Property Accounting_Account_ID As System.Nullable(Of Decimal)
		Get
			If Not Me.m_Accounting_Account_ID.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Accounting_Account_ID)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue And (Not Me.m_Accounting_Account_ID.HasValue) Then
				Me.m_Accounting_Account_ID = Value
				Me.NotifyPropertyChanged("Accounting_Account_ID")
			ElseIf Me.m_Accounting_Account_ID.HasValue And Not Value.HasValue Then
				Me.m_Accounting_Account_ID = Value
				Me.NotifyPropertyChanged("Accounting_Account_ID")
			ElseIf Value.HasValue AndAlso Me.m_Accounting_Account_ID.HasValue AndAlso Not Value.Equals(Me.m_Accounting_Account_ID) Then
				Me.m_Accounting_Account_ID = Value
				Me.NotifyPropertyChanged("Accounting_Account_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' These return the baseline from the last AcceptChanges, not the BeginEdit snapshot, so during
	''' an edit they still show the loaded or accepted values.
	''' </summary>
	Public ReadOnly Property OriginalVendor_Invoice_Expense_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgVendor_Invoice_Expense_ID
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Invoice_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgVendor_Invoice_ID
		End Get
	End Property

	Public ReadOnly Property OriginalRef_Vendor_Invoice_Expense_CD() As String
		Get
			Return m_OrgRef_Vendor_Invoice_Expense_CD
		End Get
	End Property

	Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
		Get
			Return m_OrgAmnt_NR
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

	Public ReadOnly Property OriginalAccounting_Dept_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgAccounting_Dept_ID
		End Get
	End Property

	Public ReadOnly Property OriginalAccounting_Dept_Name_TX() As String
		Get
			Return m_OrgAccounting_Dept_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalExpense_Name_TX() As String
		Get
			Return m_OrgExpense_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalAccounting_Account_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgAccounting_Account_ID
		End Get
	End Property


	''' <summary>
	''' The key is the expense ID, which stays Nothing until an ID has been set on this object.
	''' </summary>
	Public Overrides ReadOnly Property PkId As Object
		Get
			Return Vendor_Invoice_Expense_ID
		End Get
	End Property

	''' <summary>
	''' This overload always accepts the loaded values as the new baseline.
	''' </summary>
	Public Overloads Sub LoadDataFromDto(ByVal dto As dtoVendorInvoiceExpense)
		LoadDataFromDto(dto, True)
	End Sub

	Public Overloads Sub LoadDataFromDto(ByVal dto As dtoVendorInvoiceExpense, ByVal Accept As Boolean)
		' DtoGUID and IsDeleted are taken first, then every column goes through its setter inside
		' the StartDataLoad and EndDataLoad bracket.
		Me.StartDataLoad()
		Me.m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
		Me.Vendor_Invoice_Expense_ID = dto.Vendor_Invoice_Expense_ID
		Me.Vendor_Invoice_ID = dto.Vendor_Invoice_ID
		Me.Ref_Vendor_Invoice_Expense_CD = dto.Ref_Vendor_Invoice_Expense_CD
		Me.Amnt_NR = dto.Amnt_NR
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN
		Me.Accounting_Dept_ID = dto.Accounting_Dept_ID
		Me.Accounting_Dept_Name_TX = dto.Accounting_Dept_Name_TX
		Me.Expense_Name_TX = dto.Expense_Name_TX
		Me.Accounting_Account_ID = dto.Accounting_Account_ID
		Me.EndDataLoad()
		' Accepting after EndDataLoad makes the loaded values the Original* baseline; passing
		' False keeps the earlier Original* values. Child DTOs are loaded last, after any
		' acceptance.
		If Accept Then AcceptChanges()
		LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' At most one of IsInserted and HasChanges is set, and insertion wins: an inserted expense
	''' that was edited afterwards is sent only as inserted, while an unchanged loaded one sets
	''' neither flag.
	''' </summary>
	Public Function GetDto() As dtoVendorInvoiceExpense
		m_Dto = New dtoVendorInvoiceExpense
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Vendor_Invoice_Expense_ID = Me.Vendor_Invoice_Expense_ID
		m_Dto.Vendor_Invoice_ID = Me.Vendor_Invoice_ID
		m_Dto.Ref_Vendor_Invoice_Expense_CD = Me.Ref_Vendor_Invoice_Expense_CD
		m_Dto.Amnt_NR = Me.Amnt_NR
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Accounting_Dept_ID = Me.Accounting_Dept_ID
		m_Dto.Accounting_Dept_Name_TX = Me.Accounting_Dept_Name_TX
		m_Dto.Expense_Name_TX = Me.Expense_Name_TX
		m_Dto.Accounting_Account_ID = Me.Accounting_Account_ID
		' Child DTOs are attached after the columns are copied, onto the same m_Dto instance that
		' is returned.
		GetChildDtos()
		Return m_Dto
	End Function

	''' <summary>
	''' The initializer runs after the constructor, so each copied value replaces whatever LoadNew
	''' set; for example, the source's Activ_YN wins over any default applied there.
	''' </summary>
	Public Function GetClone() As VendorInvoiceExpense
		' The clone gets a new DtoGUID so it does not match the source's DTO. It copies the
		' expense ID and all column values, but not IsDeleted, the Original* baseline or
		' ParentList. Its fields are set through the setters after New() has run LoadNew, except
		' Amnt_NR, which is written to its field so no totals update runs through the unset parent list.
		Return New VendorInvoiceExpense() With
				{.DtoGUID = Guid.NewGuid(),
				.Vendor_Invoice_Expense_ID = Me.Vendor_Invoice_Expense_ID,
				.Vendor_Invoice_ID = Me.Vendor_Invoice_ID,
				.Ref_Vendor_Invoice_Expense_CD = Me.Ref_Vendor_Invoice_Expense_CD,
				.m_Amnt_NR = Me.Amnt_NR,
				.Creat_DT = Me.Creat_DT,
				.Creat_BY = Me.Creat_BY,
				.Mod_DT = Me.Mod_DT,
				.Mod_BY = Me.Mod_BY,
				.Activ_YN = Me.Activ_YN,
				.Accounting_Dept_ID = Me.Accounting_Dept_ID,
				.Accounting_Dept_Name_TX = Me.Accounting_Dept_Name_TX,
				.Expense_Name_TX = Me.Expense_Name_TX,
				.Accounting_Account_ID = Me.Accounting_Account_ID
				}
	End Function

End Class
