' Carries one record of seventeen values (decimal amounts and identifiers, strings and a date) and
' keeps three copies of them: the live fields, an edit snapshot that BeginEdit takes and
' CancelEdit restores, and an accepted baseline that AcceptChanges writes and the Original
' properties read. Data comes in through LoadDataFromDto, which passes each value through the
' property setters between StartDataLoad and EndDataLoad and then, by default, accepts it. Data
' goes out through GetDto, which builds a fresh transfer object each time. Setters raise
' NotifyPropertyChanged only on a real change, so loading, cloning and direct edits all share that
' change test.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Partial Public Class V_SalesSummaryWithTax
	Inherits BaseBizDataObject
	
#Region " Member Variables and Properties "
	
	''' <summary>
	''' Identity of the record for transfer. It is copied to and from the DTO, and GetClone gives
	''' each clone a new GUID so a clone never shares it.
	''' </summary>
	Private m_DtoGUID As System.Guid
	''' <summary>
	''' Holds the last DTO passed to LoadDataFromDto or built by GetDto. Each GetDto call overwrites
	''' it, so it always refers to the more recent of the two.
	''' </summary>
	Private m_Dto As PosCommon.dtoV_SalesSummaryWithTax
	''' <summary>
	''' Live values of the seventeen columns. The property setters and the parameterised constructor
	''' write them, and CancelEdit copies the m_Old set back over them.
	''' </summary>
	Private m_ExtPrice As System.Nullable(Of Decimal)
	Private m_Dept_ID As System.Nullable(Of Decimal)
	Private m_Category_ID As System.Nullable(Of Decimal)
	Private m_Sub_Category_ID As System.Nullable(Of Decimal)
	Private m_Dept As String
	Private m_Category As String
	Private m_SubCategory As String
	Private m_Store_ID As System.Nullable(Of Decimal)
	Private m_Sale_DT As System.Nullable(Of System.DateTime)
	Private m_StoreName As String
	Private m_Tax_YN As String
	Private m_TaxableSales As System.Nullable(Of Decimal)
	Private m_NonTaxableSales As System.Nullable(Of Decimal)
	Private m_Tax_NR As System.Nullable(Of Decimal)
	Private m_Reg_Num_NR As System.Nullable(Of Decimal)
	Private m_Account_Set_ID As System.Nullable(Of Decimal)
	Private m_Account_Set_Name_TX As String
	''' <summary>
	''' Edit snapshot. BeginEdit fills these once per edit session and CancelEdit copies them back.
	''' Outside a session they keep whatever the last session captured.
	''' </summary>
	Private m_OldExtPrice As System.Nullable(Of Decimal)
	Private m_OldDept_ID As System.Nullable(Of Decimal)
	Private m_OldCategory_ID As System.Nullable(Of Decimal)
	Private m_OldSub_Category_ID As System.Nullable(Of Decimal)
	Private m_OldDept As String
	Private m_OldCategory As String
	Private m_OldSubCategory As String
	Private m_OldStore_ID As System.Nullable(Of Decimal)
	Private m_OldSale_DT As System.Nullable(Of System.DateTime)
	Private m_OldStoreName As String
	Private m_OldTax_YN As String
	Private m_OldTaxableSales As System.Nullable(Of Decimal)
	Private m_OldNonTaxableSales As System.Nullable(Of Decimal)
	Private m_OldTax_NR As System.Nullable(Of Decimal)
	Private m_OldReg_Num_NR As System.Nullable(Of Decimal)
	Private m_OldAccount_Set_ID As System.Nullable(Of Decimal)
	Private m_OldAccount_Set_Name_TX As String

	''' <summary>
	''' Accepted baseline. In this class only AcceptChanges writes these fields, copying the live
	''' values in, and the Original properties read them back.
	''' </summary>
	Private m_OrgExtPrice As System.Nullable(Of Decimal)
	Private m_OrgDept_ID As System.Nullable(Of Decimal)
	Private m_OrgCategory_ID As System.Nullable(Of Decimal)
	Private m_OrgSub_Category_ID As System.Nullable(Of Decimal)
	Private m_OrgDept As String
	Private m_OrgCategory As String
	Private m_OrgSubCategory As String
	Private m_OrgStore_ID As System.Nullable(Of Decimal)
	Private m_OrgSale_DT As System.Nullable(Of System.DateTime)
	Private m_OrgStoreName As String
	Private m_OrgTax_YN As String
	Private m_OrgTaxableSales As System.Nullable(Of Decimal)
	Private m_OrgNonTaxableSales As System.Nullable(Of Decimal)
	Private m_OrgTax_NR As System.Nullable(Of Decimal)
	Private m_OrgReg_Num_NR As System.Nullable(Of Decimal)
	Private m_OrgAccount_Set_ID As System.Nullable(Of Decimal)
	Private m_OrgAccount_Set_Name_TX As String

	''' <summary>
	''' Back reference to the owning collection, marked so XML serialization skips it. CancelEdit
	''' uses it to take a new row out of that collection.
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> _
	Friend m_ParentList As V_SalesSummaryWithTaxCollection 
#End Region 'Member Variables and Properties

	'Implement Public Constructors section
	Public Sub New()
		LoadNew
	End Sub
	
	''' <summary>
	''' Writes the live fields directly, so no NotifyPropertyChanged fires and no setter change test
	''' applies. LoadNew is not called here. A string passed as "" is stored as "", whereas the Dept
	''' setter would leave an existing Nothing in place for "".
	''' </summary>
	Public Sub New(ByVal nExtPrice As System.Nullable(Of Decimal), ByVal nDept_ID As System.Nullable(Of Decimal), ByVal nCategory_ID As System.Nullable(Of Decimal), ByVal nSub_Category_ID As System.Nullable(Of Decimal), ByVal nDept As String, ByVal nCategory As String, ByVal nSubCategory As String, ByVal nStore_ID As System.Nullable(Of Decimal), ByVal nSale_DT As System.Nullable(Of System.DateTime), ByVal nStoreName As String, ByVal nTax_YN As String, ByVal nTaxableSales As System.Nullable(Of Decimal), ByVal nNonTaxableSales As System.Nullable(Of Decimal), ByVal nTax_NR As System.Nullable(Of Decimal), ByVal nReg_Num_NR As System.Nullable(Of Decimal), ByVal nAccount_Set_ID As System.Nullable(Of Decimal), ByVal nAccount_Set_Name_TX As String) 
		MyBase.New()
		
		
		m_ExtPrice = nExtPrice
		
		m_Dept_ID = nDept_ID
		
		m_Category_ID = nCategory_ID
		
		m_Sub_Category_ID = nSub_Category_ID
		
		m_Dept = nDept
		
		m_Category = nCategory
		
		m_SubCategory = nSubCategory
		
		m_Store_ID = nStore_ID
		
		m_Sale_DT = nSale_DT
		
		m_StoreName = nStoreName
		
		m_Tax_YN = nTax_YN
		
		m_TaxableSales = nTaxableSales
		
		m_NonTaxableSales = nNonTaxableSales
		
		m_Tax_NR = nTax_NR
		
		m_Reg_Num_NR = nReg_Num_NR
		
		m_Account_Set_ID = nAccount_Set_ID
		
		m_Account_Set_Name_TX = nAccount_Set_Name_TX
		
	End Sub

	'Implement public properties for common fields section
	Public Property ParentList As V_SalesSummaryWithTaxCollection
		Get
			Return m_ParentList
		End Get
		Set
			m_ParentList = value
		End Set
	End Property
	
	''' <summary>
	''' Makes the current state the baseline. Every live value is copied to its m_Org field before
	''' the base class is told, so afterwards each Original property equals its live property.
	''' LoadDataFromDto calls this when Accept is True.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgExtPrice = m_ExtPrice 
		m_OrgDept_ID = m_Dept_ID 
		m_OrgCategory_ID = m_Category_ID 
		m_OrgSub_Category_ID = m_Sub_Category_ID 
		m_OrgDept = m_Dept 
		m_OrgCategory = m_Category 
		m_OrgSubCategory = m_SubCategory 
		m_OrgStore_ID = m_Store_ID 
		m_OrgSale_DT = m_Sale_DT 
		m_OrgStoreName = m_StoreName 
		m_OrgTax_YN = m_Tax_YN 
		m_OrgTaxableSales = m_TaxableSales 
		m_OrgNonTaxableSales = m_NonTaxableSales 
		m_OrgTax_NR = m_Tax_NR 
		m_OrgReg_Num_NR = m_Reg_Num_NR 
		m_OrgAccount_Set_ID = m_Account_Set_ID 
		m_OrgAccount_Set_Name_TX = m_Account_Set_Name_TX 
		MyBase.AcceptChanges
	End Sub
	
	''' <summary>
	''' Takes the snapshot only when no edit is in progress. A second BeginEdit in the same session
	''' therefore keeps the first snapshot. Example: ExtPrice is 10, BeginEdit, set 12, BeginEdit
	''' again, set 15; CancelEdit gives 10, not 12.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If (Not m_Editing) Then
			m_OldExtPrice = m_ExtPrice 
			m_OldDept_ID = m_Dept_ID 
			m_OldCategory_ID = m_Category_ID 
			m_OldSub_Category_ID = m_Sub_Category_ID 
			m_OldDept = m_Dept 
			m_OldCategory = m_Category 
			m_OldSubCategory = m_SubCategory 
			m_OldStore_ID = m_Store_ID 
			m_OldSale_DT = m_Sale_DT 
			m_OldStoreName = m_StoreName 
			m_OldTax_YN = m_Tax_YN 
			m_OldTaxableSales = m_TaxableSales 
			m_OldNonTaxableSales = m_NonTaxableSales 
			m_OldTax_NR = m_Tax_NR 
			m_OldReg_Num_NR = m_Reg_Num_NR 
			m_OldAccount_Set_ID = m_Account_Set_ID 
			m_OldAccount_Set_Name_TX = m_Account_Set_Name_TX 
		End If
		m_Editing = True
		
	End Sub
	
	''' <summary>
	''' Restores the snapshot only during an edit. The fields are written directly, so bound views
	''' receive no change notice from the restore.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If (m_Editing) Then
			m_ExtPrice = m_OldExtPrice 
			m_Dept_ID = m_OldDept_ID 
			m_Category_ID = m_OldCategory_ID 
			m_Sub_Category_ID = m_OldSub_Category_ID 
			m_Dept = m_OldDept 
			m_Category = m_OldCategory 
			m_SubCategory = m_OldSubCategory 
			m_Store_ID = m_OldStore_ID 
			m_Sale_DT = m_OldSale_DT 
			m_StoreName = m_OldStoreName 
			m_Tax_YN = m_OldTax_YN 
			m_TaxableSales = m_OldTaxableSales 
			m_NonTaxableSales = m_OldNonTaxableSales 
			m_Tax_NR = m_OldTax_NR 
			m_Reg_Num_NR = m_OldReg_Num_NR 
			m_Account_Set_ID = m_OldAccount_Set_ID 
			m_Account_Set_Name_TX = m_OldAccount_Set_Name_TX 
		End If
		' This runs whether or not an edit was open. A new object that belongs to a collection is
		' removed from it on any CancelEdit.
		If (m_NewObject And m_ParentList IsNot Nothing) Then
			m_ParentList.Remove(Me)
		End If
		' Ends the session so the next BeginEdit takes a fresh snapshot.
		m_Editing = False
		
	End Sub
	
	''' <summary>
	''' Unlike the data properties, this setter has no change test and raises no notification.
	''' </summary>
	Public Property DtoGUID As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set
			m_DtoGUID = value 
		End Set
	End Property 'DtoGUID 
	
	''' <summary>
	''' The getter returns Nothing or a Nullable holding the same value. Nullable is a structure, so
	''' callers receive a copy either way.
	''' </summary>
	Public Property ExtPrice As System.Nullable(Of Decimal)
		Get
			If Not m_ExtPrice.HasValue Then 
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_ExtPrice.Value)
			End If
		End Get
		Set
			' Three cases count as a change: Nothing to a value, a value to Nothing, or one value
			' to a different one. Setting an equal value, or Nothing over Nothing, matches no
			' branch and neither assigns nor notifies. Decimal equality ignores scale: with 5.0
			' stored, setting 5.00 is equal, so 5.0 is kept and no event fires.
			If value.HasValue And Not m_ExtPrice.HasValue Then 
				m_ExtPrice = value
				NotifyPropertyChanged("ExtPrice") 
			ElseIf m_ExtPrice.HasValue And Not value.HasValue Then 
				m_ExtPrice = value
				NotifyPropertyChanged("ExtPrice") 
			ElseIf value.HasValue AndAlso m_ExtPrice.HasValue AndAlso Not value.Equals(m_ExtPrice) Then
				m_ExtPrice = value
				NotifyPropertyChanged("ExtPrice") 
			End If
		End Set
	End Property 'ExtPrice 
	
	''' <summary>
	''' Uses the same three-branch change test as ExtPrice. Only a real change reaches
	''' NotifyPropertyChanged, with the name "Dept_ID".
	''' </summary>
	Public Property Dept_ID As System.Nullable(Of Decimal)
		Get
			If Not m_Dept_ID.HasValue Then 
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_Dept_ID.Value)
			End If
		End Get
		Set
			If value.HasValue And Not m_Dept_ID.HasValue Then 
				m_Dept_ID = value
				NotifyPropertyChanged("Dept_ID") 
			ElseIf m_Dept_ID.HasValue And Not value.HasValue Then 
				m_Dept_ID = value
				NotifyPropertyChanged("Dept_ID") 
			ElseIf value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not value.Equals(m_Dept_ID) Then
				m_Dept_ID = value
				NotifyPropertyChanged("Dept_ID") 
			End If
		End Set
	End Property 'Dept_ID 
	
	Public Property Category_ID As System.Nullable(Of Decimal)
		Get
			If Not m_Category_ID.HasValue Then 
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_Category_ID.Value)
			End If
		End Get
		Set
			If value.HasValue And Not m_Category_ID.HasValue Then 
				m_Category_ID = value
				NotifyPropertyChanged("Category_ID") 
			ElseIf m_Category_ID.HasValue And Not value.HasValue Then 
				m_Category_ID = value
				NotifyPropertyChanged("Category_ID") 
			ElseIf value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not value.Equals(m_Category_ID) Then
				m_Category_ID = value
				NotifyPropertyChanged("Category_ID") 
			End If
		End Set
	End Property 'Category_ID 
	
	Public Property Sub_Category_ID As System.Nullable(Of Decimal)
		Get
			If Not m_Sub_Category_ID.HasValue Then 
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_Sub_Category_ID.Value)
			End If
		End Get
		Set
			If value.HasValue And Not m_Sub_Category_ID.HasValue Then 
				m_Sub_Category_ID = value
				NotifyPropertyChanged("Sub_Category_ID") 
			ElseIf m_Sub_Category_ID.HasValue And Not value.HasValue Then 
				m_Sub_Category_ID = value
				NotifyPropertyChanged("Sub_Category_ID") 
			ElseIf value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not value.Equals(m_Sub_Category_ID) Then
				m_Sub_Category_ID = value
				NotifyPropertyChanged("Sub_Category_ID") 
			End If
		End Set
	End Property 'Sub_Category_ID 
	
	Public Property Dept As String
		Get
			Return m_Dept
		End Get
		Set
			' Nothing and "" count as the same empty state. Nothing to "" matches no branch, so
			' m_Dept stays Nothing, and "" to Nothing also matches none, so "" is kept. Non-empty
			' values are compared with String.Equals, which is ordinal and case-sensitive, so
			' changing "abc" to "ABC" is a change.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept) Then 
				m_Dept = value
				NotifyPropertyChanged("Dept") 
			ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value) Then 
				m_Dept = value
				NotifyPropertyChanged("Dept") 
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not value.Equals(m_Dept) Then
				m_Dept = value
				NotifyPropertyChanged("Dept") 
			End If
		End Set
	End Property 'Dept 
	
	Public Property Category As String
		Get
			Return m_Category
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category) Then 
				m_Category = value
				NotifyPropertyChanged("Category") 
			ElseIf Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(value) Then 
				m_Category = value
				NotifyPropertyChanged("Category") 
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category) AndAlso Not value.Equals(m_Category) Then
				m_Category = value
				NotifyPropertyChanged("Category") 
			End If
		End Set
	End Property 'Category 
	
	Public Property SubCategory As String
		Get
			Return m_SubCategory
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SubCategory) Then 
				m_SubCategory = value
				NotifyPropertyChanged("SubCategory") 
			ElseIf Not String.IsNullOrEmpty(m_SubCategory) And String.IsNullOrEmpty(value) Then 
				m_SubCategory = value
				NotifyPropertyChanged("SubCategory") 
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SubCategory) AndAlso Not value.Equals(m_SubCategory) Then
				m_SubCategory = value
				NotifyPropertyChanged("SubCategory") 
			End If
		End Set
	End Property 'SubCategory 
	
	Public Property Store_ID As System.Nullable(Of Decimal)
		Get
			If Not m_Store_ID.HasValue Then 
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_Store_ID.Value)
			End If
		End Get
		Set
			If value.HasValue And Not m_Store_ID.HasValue Then 
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID") 
			ElseIf m_Store_ID.HasValue And Not value.HasValue Then 
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID") 
			ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID") 
			End If
		End Set
	End Property 'Store_ID 
	
	Public Property Sale_DT As System.Nullable(Of System.DateTime)
		Get
			If Not m_Sale_DT.HasValue Then 
				Return Nothing
			Else
				Return New System.Nullable(Of DateTime)(m_Sale_DT.Value)
			End If
		End Get
		Set
			' DateTime equality compares ticks only. A new value that differs from the stored one
			' only in Kind counts as equal, so the stored value and its Kind are kept and no event
			' fires.
			If value.HasValue And Not m_Sale_DT.HasValue Then 
				m_Sale_DT = value
				NotifyPropertyChanged("Sale_DT") 
			ElseIf m_Sale_DT.HasValue And Not value.HasValue Then 
				m_Sale_DT = value
				NotifyPropertyChanged("Sale_DT") 
			ElseIf value.HasValue AndAlso m_Sale_DT.HasValue AndAlso Not value.Equals(m_Sale_DT) Then
				m_Sale_DT = value
				NotifyPropertyChanged("Sale_DT") 
			End If
		End Set
	End Property 'Sale_DT 
	
	Public Property StoreName As String
		Get
			Return m_StoreName
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_StoreName) Then 
				m_StoreName = value
				NotifyPropertyChanged("StoreName") 
			ElseIf Not String.IsNullOrEmpty(m_StoreName) And String.IsNullOrEmpty(value) Then 
				m_StoreName = value
				NotifyPropertyChanged("StoreName") 
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_StoreName) AndAlso Not value.Equals(m_StoreName) Then
				m_StoreName = value
				NotifyPropertyChanged("StoreName") 
			End If
		End Set
	End Property 'StoreName 
	
	Public Property Tax_YN As String
		Get
			Return m_Tax_YN
		End Get
		Set
			' Any string is accepted; nothing restricts the value to particular letters. Because
			' the comparison is case-sensitive, "y" replacing "Y" counts as a change.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_YN) Then 
				m_Tax_YN = value
				NotifyPropertyChanged("Tax_YN") 
			ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(value) Then 
				m_Tax_YN = value
				NotifyPropertyChanged("Tax_YN") 
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not value.Equals(m_Tax_YN) Then
				m_Tax_YN = value
				NotifyPropertyChanged("Tax_YN") 
			End If
		End Set
	End Property 'Tax_YN 
	
	Public Property TaxableSales As System.Nullable(Of Decimal)
		Get
			If Not m_TaxableSales.HasValue Then 
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_TaxableSales.Value)
			End If
		End Get
		Set
			' TaxableSales and NonTaxableSales are set independently. Neither setter reads or
			' updates the other, or ExtPrice.
			If value.HasValue And Not m_TaxableSales.HasValue Then 
				m_TaxableSales = value
				NotifyPropertyChanged("TaxableSales") 
			ElseIf m_TaxableSales.HasValue And Not value.HasValue Then 
				m_TaxableSales = value
				NotifyPropertyChanged("TaxableSales") 
			ElseIf value.HasValue AndAlso m_TaxableSales.HasValue AndAlso Not value.Equals(m_TaxableSales) Then
				m_TaxableSales = value
				NotifyPropertyChanged("TaxableSales") 
			End If
		End Set
	End Property 'TaxableSales 
	
	Public Property NonTaxableSales As System.Nullable(Of Decimal)
		Get
			If Not m_NonTaxableSales.HasValue Then 
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_NonTaxableSales.Value)
			End If
		End Get
		Set
			If value.HasValue And Not m_NonTaxableSales.HasValue Then 
				m_NonTaxableSales = value
				NotifyPropertyChanged("NonTaxableSales") 
			ElseIf m_NonTaxableSales.HasValue And Not value.HasValue Then 
				m_NonTaxableSales = value
				NotifyPropertyChanged("NonTaxableSales") 
			ElseIf value.HasValue AndAlso m_NonTaxableSales.HasValue AndAlso Not value.Equals(m_NonTaxableSales) Then
				m_NonTaxableSales = value
				NotifyPropertyChanged("NonTaxableSales") 
			End If
		End Set
	End Property 'NonTaxableSales 
	
	Public Property Tax_NR As System.Nullable(Of Decimal)
		Get
			If Not m_Tax_NR.HasValue Then 
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_Tax_NR.Value)
			End If
		End Get
		Set
			If value.HasValue And Not m_Tax_NR.HasValue Then 
				m_Tax_NR = value
				NotifyPropertyChanged("Tax_NR") 
			ElseIf m_Tax_NR.HasValue And Not value.HasValue Then 
				m_Tax_NR = value
				NotifyPropertyChanged("Tax_NR") 
			ElseIf value.HasValue AndAlso m_Tax_NR.HasValue AndAlso Not value.Equals(m_Tax_NR) Then
				m_Tax_NR = value
				NotifyPropertyChanged("Tax_NR") 
			End If
		End Set
	End Property 'Tax_NR 
	
	Public Property Reg_Num_NR As System.Nullable(Of Decimal)
		Get
			If Not m_Reg_Num_NR.HasValue Then 
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_Reg_Num_NR.Value)
			End If
		End Get
		Set
			If value.HasValue And Not m_Reg_Num_NR.HasValue Then 
				m_Reg_Num_NR = value
				NotifyPropertyChanged("Reg_Num_NR") 
			ElseIf m_Reg_Num_NR.HasValue And Not value.HasValue Then 
				m_Reg_Num_NR = value
				NotifyPropertyChanged("Reg_Num_NR") 
			ElseIf value.HasValue AndAlso m_Reg_Num_NR.HasValue AndAlso Not value.Equals(m_Reg_Num_NR) Then
				m_Reg_Num_NR = value
				NotifyPropertyChanged("Reg_Num_NR") 
			End If
		End Set
	End Property 'Reg_Num_NR 
	
	Public Property Account_Set_ID As System.Nullable(Of Decimal)
		Get
			If Not m_Account_Set_ID.HasValue Then 
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_Account_Set_ID.Value)
			End If
		End Get
		Set
			' Account_Set_ID and Account_Set_Name_TX are not kept in step. Each setter changes
			' only its own field.
			If value.HasValue And Not m_Account_Set_ID.HasValue Then 
				m_Account_Set_ID = value
				NotifyPropertyChanged("Account_Set_ID") 
			ElseIf m_Account_Set_ID.HasValue And Not value.HasValue Then 
				m_Account_Set_ID = value
				NotifyPropertyChanged("Account_Set_ID") 
			ElseIf value.HasValue AndAlso m_Account_Set_ID.HasValue AndAlso Not value.Equals(m_Account_Set_ID) Then
				m_Account_Set_ID = value
				NotifyPropertyChanged("Account_Set_ID") 
			End If
		End Set
	End Property 'Account_Set_ID 
	
	Public Property Account_Set_Name_TX As String
		Get
			Return m_Account_Set_Name_TX
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Account_Set_Name_TX) Then 
				m_Account_Set_Name_TX = value
				NotifyPropertyChanged("Account_Set_Name_TX") 
			ElseIf Not String.IsNullOrEmpty(m_Account_Set_Name_TX) And String.IsNullOrEmpty(value) Then 
				m_Account_Set_Name_TX = value
				NotifyPropertyChanged("Account_Set_Name_TX") 
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Account_Set_Name_TX) AndAlso Not value.Equals(m_Account_Set_Name_TX) Then
				m_Account_Set_Name_TX = value
				NotifyPropertyChanged("Account_Set_Name_TX") 
			End If
		End Set
	End Property 'Account_Set_Name_TX 

	''' <summary>
	''' The Original properties return the baseline from the last AcceptChanges, not the BeginEdit
	''' snapshot. Comparing, for example, OriginalExtPrice with ExtPrice shows what changed since
	''' the last accepted load.
	''' </summary>
	Public ReadOnly Property OriginalExtPrice As System.Nullable(Of Decimal)
		Get
			Return m_OrgExtPrice 
		End Get
	End Property 'm_OrgExtPrice 

	Public ReadOnly Property OriginalDept_ID As System.Nullable(Of Decimal)
		Get
			Return m_OrgDept_ID 
		End Get
	End Property 'm_OrgDept_ID 

	Public ReadOnly Property OriginalCategory_ID As System.Nullable(Of Decimal)
		Get
			Return m_OrgCategory_ID 
		End Get
	End Property 'm_OrgCategory_ID 

	Public ReadOnly Property OriginalSub_Category_ID As System.Nullable(Of Decimal)
		Get
			Return m_OrgSub_Category_ID 
		End Get
	End Property 'm_OrgSub_Category_ID 

	Public ReadOnly Property OriginalDept As String
		Get
			Return m_OrgDept 
		End Get
	End Property 'm_OrgDept 

	Public ReadOnly Property OriginalCategory As String
		Get
			Return m_OrgCategory 
		End Get
	End Property 'm_OrgCategory 

	Public ReadOnly Property OriginalSubCategory As String
		Get
			Return m_OrgSubCategory 
		End Get
	End Property 'm_OrgSubCategory 

	Public ReadOnly Property OriginalStore_ID As System.Nullable(Of Decimal)
		Get
			Return m_OrgStore_ID 
		End Get
	End Property 'm_OrgStore_ID 

	Public ReadOnly Property OriginalSale_DT As System.Nullable(Of System.DateTime)
		Get
			Return m_OrgSale_DT 
		End Get
	End Property 'm_OrgSale_DT 

	Public ReadOnly Property OriginalStoreName As String
		Get
			Return m_OrgStoreName 
		End Get
	End Property 'm_OrgStoreName 

	Public ReadOnly Property OriginalTax_YN As String
		Get
			Return m_OrgTax_YN 
		End Get
	End Property 'm_OrgTax_YN 

	Public ReadOnly Property OriginalTaxableSales As System.Nullable(Of Decimal)
		Get
			Return m_OrgTaxableSales 
		End Get
	End Property 'm_OrgTaxableSales 

	Public ReadOnly Property OriginalNonTaxableSales As System.Nullable(Of Decimal)
		Get
			Return m_OrgNonTaxableSales 
		End Get
	End Property 'm_OrgNonTaxableSales 

	Public ReadOnly Property OriginalTax_NR As System.Nullable(Of Decimal)
		Get
			Return m_OrgTax_NR 
		End Get
	End Property 'm_OrgTax_NR 

	Public ReadOnly Property OriginalReg_Num_NR As System.Nullable(Of Decimal)
		Get
			Return m_OrgReg_Num_NR 
		End Get
	End Property 'm_OrgReg_Num_NR 

	Public ReadOnly Property OriginalAccount_Set_ID As System.Nullable(Of Decimal)
		Get
			Return m_OrgAccount_Set_ID 
		End Get
	End Property 'm_OrgAccount_Set_ID 

	Public ReadOnly Property OriginalAccount_Set_Name_TX As String
		Get
			Return m_OrgAccount_Set_Name_TX 
		End Get
	End Property 'm_OrgAccount_Set_Name_TX 


	''' <summary>
	''' Always returns Nothing, so the object offers no primary key; DtoGUID is the only identifier
	''' it carries.
	''' </summary>
	Public Overrides ReadOnly Property PkId As Object
		Get
			Return Nothing
		End Get
	End Property 'PkId

	''' <summary>
	''' Loads and accepts in one step, so the DTO's values become both the live values and the
	''' Original values.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_SalesSummaryWithTax)
		LoadDataFromDto(dto, True)
	End Sub

	''' <summary>
	''' The dto must not be Nothing, since its members are read at once. Values go through the
	''' property setters, so the change test applies: a DTO string of "" leaves a Nothing field as
	''' Nothing, and an equal amount raises no event. StartDataLoad and EndDataLoad bracket the
	''' assignments, and m_DtoGUID is written straight to the field.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_SalesSummaryWithTax, ByVal Accept As Boolean)
		Me.StartDataLoad
		m_Dto = dto
		Me.m_DtoGUID = dto.DtoGUID 
		Me.IsDeleted = dto.IsDeleted
		Me.ExtPrice = dto.ExtPrice 
		Me.Dept_ID = dto.Dept_ID 
		Me.Category_ID = dto.Category_ID 
		Me.Sub_Category_ID = dto.Sub_Category_ID 
		Me.Dept = dto.Dept 
		Me.Category = dto.Category 
		Me.SubCategory = dto.SubCategory 
		Me.Store_ID = dto.Store_ID 
		Me.Sale_DT = dto.Sale_DT 
		Me.StoreName = dto.StoreName 
		Me.Tax_YN = dto.Tax_YN 
		Me.TaxableSales = dto.TaxableSales 
		Me.NonTaxableSales = dto.NonTaxableSales 
		Me.Tax_NR = dto.Tax_NR 
		Me.Reg_Num_NR = dto.Reg_Num_NR 
		Me.Account_Set_ID = dto.Account_Set_ID 
		Me.Account_Set_Name_TX = dto.Account_Set_Name_TX 
		Me.EndDataLoad
		' With Accept False the loaded values become live only, and the Original properties keep
		' the previous baseline.
		If (Accept) Then
			AcceptChanges
		End If
		' Child DTOs are loaded last, after the optional AcceptChanges.
		Me.LoadDataInChildDtos
	End Sub

	''' <summary>
	''' Builds a new DTO on every call instead of reusing the loaded one, so the flags it sends
	''' describe the object as it is now.
	''' </summary>
	Public Function GetDto() As dtoV_SalesSummaryWithTax
		m_Dto = New dtoV_SalesSummaryWithTax
		m_Dto.DtoGUID = Me.DtoGUID 
		m_Dto.IsDeleted = Me.IsDeleted 
		' IsInserted takes priority: an inserted object sends IsInserted True and HasChanges is
		' not set, even if its fields changed. Otherwise HasChanges is set only when it is True; a
		' False leaves the DTO's own default.
		If Me.IsInserted Then 
			m_Dto.IsInserted = True 
		Else
			If Me.HasChanges Then 
				m_Dto.HasChanges = True 
			End If
		End If
		m_Dto.ExtPrice = Me.ExtPrice 
		m_Dto.Dept_ID = Me.Dept_ID 
		m_Dto.Category_ID = Me.Category_ID 
		m_Dto.Sub_Category_ID = Me.Sub_Category_ID 
		m_Dto.Dept = Me.Dept 
		m_Dto.Category = Me.Category 
		m_Dto.SubCategory = Me.SubCategory 
		m_Dto.Store_ID = Me.Store_ID 
		m_Dto.Sale_DT = Me.Sale_DT 
		m_Dto.StoreName = Me.StoreName 
		m_Dto.Tax_YN = Me.Tax_YN 
		m_Dto.TaxableSales = Me.TaxableSales 
		m_Dto.NonTaxableSales = Me.NonTaxableSales 
		m_Dto.Tax_NR = Me.Tax_NR 
		m_Dto.Reg_Num_NR = Me.Reg_Num_NR 
		m_Dto.Account_Set_ID = Me.Account_Set_ID 
		m_Dto.Account_Set_Name_TX = Me.Account_Set_Name_TX 
		' Child DTOs are gathered after every field is filled, with m_Dto already pointing at the
		' new DTO.
		Me.GetChildDtos()
		Return m_Dto
	End Function

	''' <summary>
	''' The parameterless constructor runs LoadNew first. The seventeen current values then go
	''' through the property setters, and the clone gets a new DtoGUID. This code does not copy
	''' IsDeleted, ParentList, the Original baseline or the edit snapshot.
	''' </summary>
	Public Function GetClone() As V_SalesSummaryWithTax
		Return New V_SalesSummaryWithTax With 	{
			.DtoGUID = System.Guid.NewGuid,
			.ExtPrice = Me.ExtPrice,
			.Dept_ID = Me.Dept_ID,
			.Category_ID = Me.Category_ID,
			.Sub_Category_ID = Me.Sub_Category_ID,
			.Dept = Me.Dept,
			.Category = Me.Category,
			.SubCategory = Me.SubCategory,
			.Store_ID = Me.Store_ID,
			.Sale_DT = Me.Sale_DT,
			.StoreName = Me.StoreName,
			.Tax_YN = Me.Tax_YN,
			.TaxableSales = Me.TaxableSales,
			.NonTaxableSales = Me.NonTaxableSales,
			.Tax_NR = Me.Tax_NR,
			.Reg_Num_NR = Me.Reg_Num_NR,
			.Account_Set_ID = Me.Account_Set_ID,
			.Account_Set_Name_TX = Me.Account_Set_Name_TX
		}
	End Function
	
End Class 'V_SalesSummaryWithTax
