' Holds one row of a sales summary that combines department, category, store, tax and
' customer-group figures, and keeps three copies of its twenty data fields: current values, an
' edit snapshot and an accepted snapshot. LoadDataFromDto fills the current values through the
' property setters between the base class's StartDataLoad and EndDataLoad calls. It can then call
' AcceptChanges, which copies them into the accepted snapshot exposed by the Original* properties.
' BeginEdit and CancelEdit save and restore the edit snapshot, and CancelEdit also takes a new
' object out of its parent collection. GetDto builds a fresh transfer object from the current
' values, and GetClone copies them into a new instance.
Option Strict On
Imports System
Imports System.Collections.Generic

Imports GalriVik
Imports PosCommon

Public Class V_SalesSummaryWithTaxAndCustGroup
    Inherits BaseBizDataObject

	Private _TotalTax As Decimal?
	Public Property TotalTax() As Decimal?
		Get
			Return _TotalTax
		End Get
		Set(ByVal value As Decimal?)
			_TotalTax = value
		End Set
	End Property
	Private _TotalSales As Decimal?
	Public Property TotalSales() As Decimal?
		Get
			Return _TotalSales
		End Get
		Set(ByVal value As Decimal?)
			_TotalSales = value
		End Set
	End Property
	Private _TotalTaxableSales As Decimal?
	Public Property TotalTaxableSales() As Decimal?
		Get
			Return _TotalTaxableSales
		End Get
		Set(ByVal value As Decimal?)
			_TotalTaxableSales = value
		End Set
	End Property
	Private _TotalNonTaxableSales As Decimal?
	Public Property TotalNonTaxableSales() As Decimal?
		Get
			Return _TotalNonTaxableSales
		End Get
		Set(ByVal value As Decimal?)
			_TotalNonTaxableSales = value
		End Set
	End Property
	Private _PercentOfTotal As Decimal?
	Public Property PercentOfTotal() As Decimal?
		Get
			Return _PercentOfTotal
		End Get
		Set(ByVal value As Decimal?)
			_PercentOfTotal = value
		End Set
	End Property
	''' <summary>
	''' Identity carried to and from the dto; GetClone deliberately gives the copy a new Guid, so a
	''' clone never shares this value with its source.
	''' </summary>
	Private m_DtoGUID As Guid

	''' <summary>
	''' Holds the dto last passed to LoadDataFromDto or last built by GetDto; each GetDto call
	''' replaces it with a new object.
	''' </summary>
	Private m_Dto As dtoV_SalesSummaryWithTaxAndCustGroup
	''' <summary>
	''' Current values, normally changed through the matching properties so that change
	''' notifications are raised.
	''' </summary>
	Private m_ExtPrice As Decimal?
	Private m_Dept_ID As Decimal?
	Private m_Category_ID As Decimal?
	Private m_Sub_Category_ID As Decimal?
	Private m_Dept As String
	Private m_Category As String
	Private m_SubCategory As String
	Private m_Store_ID As Decimal?
	Private m_Sale_DT As DateTime?
	Private m_StoreName As String
	Private m_Tax_YN As String
	Private m_Account_Set_ID As Decimal?
	Private m_TaxableSales As Decimal?
	Private m_NonTaxableSales As Decimal?
	Private m_Tax_NR As Decimal?
	Private m_Reg_Num_NR As Decimal?
	Private m_Cust_ID As Decimal?
	Private m_Cust_Group_ID As Decimal?
	Private m_Cust_Group_Name_TX As String
	Private m_Account_Set_Name_TX As String
	''' <summary>
	''' Edit snapshot taken by BeginEdit and written back by CancelEdit; it is only meaningful while
	''' m_Editing is true.
	''' </summary>
	Private m_OldExtPrice As Decimal?
	Private m_OldDept_ID As Decimal?
	Private m_OldCategory_ID As Decimal?
	Private m_OldSub_Category_ID As Decimal?
	Private m_OldDept As String
	Private m_OldCategory As String
	Private m_OldSubCategory As String
	Private m_OldStore_ID As Decimal?
	Private m_OldSale_DT As DateTime?
	Private m_OldStoreName As String
	Private m_OldTax_YN As String
	Private m_OldAccount_Set_ID As Decimal?
	Private m_OldTaxableSales As Decimal?
	Private m_OldNonTaxableSales As Decimal?
	Private m_OldTax_NR As Decimal?
	Private m_OldReg_Num_NR As Decimal?
	Private m_OldCust_ID As Decimal?
	Private m_OldCust_Group_ID As Decimal?
	Private m_OldCust_Group_Name_TX As String
	Private m_OldAccount_Set_Name_TX As String
	''' <summary>
	''' Accepted snapshot copied by AcceptChanges and read through the Original* properties; every
	''' entry stays Nothing until AcceptChanges runs for the first time.
	''' </summary>
	Private m_OrgExtPrice As Decimal?
	Private m_OrgDept_ID As Decimal?
	Private m_OrgCategory_ID As Decimal?
	Private m_OrgSub_Category_ID As Decimal?
	Private m_OrgDept As String
	Private m_OrgCategory As String
	Private m_OrgSubCategory As String
	Private m_OrgStore_ID As Decimal?
	Private m_OrgSale_DT As DateTime?
	Private m_OrgStoreName As String
	Private m_OrgTax_YN As String
	Private m_OrgAccount_Set_ID As Decimal?
	Private m_OrgTaxableSales As Decimal?
	Private m_OrgNonTaxableSales As Decimal?
	Private m_OrgTax_NR As Decimal?
	Private m_OrgReg_Num_NR As Decimal?
	Private m_OrgCust_ID As Decimal?
	Private m_OrgCust_Group_ID As Decimal?
	Private m_OrgCust_Group_Name_TX As String
	Private m_OrgAccount_Set_Name_TX As String

	''' <summary>
	''' Leaves all setup to the base class's LoadNew; every data field starts as Nothing.
	''' </summary>
	Public Sub New()
		LoadNew()
	End Sub
	''' <summary>
	''' Assigns the fields directly instead of going through the setters, so no notifications are
	''' raised and LoadNew is not called; the Original* values stay Nothing until AcceptChanges.
	''' </summary>
	Public Sub New(ByVal nExtPrice As Decimal?, ByVal nDept_ID As Decimal?, ByVal nCategory_ID As Decimal?, ByVal nSub_Category_ID As Decimal?, ByVal nDept As String, ByVal nCategory As String, ByVal nSubCategory As String, ByVal nStore_ID As Decimal?, ByVal nSale_DT As DateTime?, ByVal nStoreName As String, ByVal nTax_YN As String, ByVal nAccount_Set_ID As Decimal?, ByVal nTaxableSales As Decimal?, ByVal nNonTaxableSales As Decimal?, ByVal nTax_NR As Decimal?, ByVal nReg_Num_NR As Decimal?, ByVal nCust_ID As Decimal?, ByVal nCust_Group_ID As Decimal?, ByVal nCust_Group_Name_TX As String, ByVal nAccount_Set_Name_TX As String)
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
		m_Account_Set_ID = nAccount_Set_ID
		m_TaxableSales = nTaxableSales
		m_NonTaxableSales = nNonTaxableSales
		m_Tax_NR = nTax_NR
		m_Reg_Num_NR = nReg_Num_NR
		m_Cust_ID = nCust_ID
		m_Cust_Group_ID = nCust_Group_ID
		m_Cust_Group_Name_TX = nCust_Group_Name_TX
		m_Account_Set_Name_TX = nAccount_Set_Name_TX
	End Sub

	''' <summary>
	''' Declared Friend so collection code in the same assembly can set it without the property;
	''' CancelEdit uses it to remove an unsaved new object.
	''' </summary>
	Friend m_ParentList As V_SalesSummaryWithTaxAndCustGroupCollection
	Public Property ParentList() As V_SalesSummaryWithTaxAndCustGroupCollection
		Get
			Return m_ParentList
		End Get
	Set(value As V_SalesSummaryWithTaxAndCustGroupCollection)
			m_ParentList = value
		End Set
	End Property

    ''' <summary>
    ''' Copies every current field into its Org counterpart before the base call, so the Original*
    ''' properties match the current values once the base class has recorded the accept.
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
		m_OrgAccount_Set_ID = m_Account_Set_ID
		m_OrgTaxableSales = m_TaxableSales
		m_OrgNonTaxableSales = m_NonTaxableSales
		m_OrgTax_NR = m_Tax_NR
		m_OrgReg_Num_NR = m_Reg_Num_NR
		m_OrgCust_ID = m_Cust_ID
		m_OrgCust_Group_ID = m_Cust_Group_ID
		m_OrgCust_Group_Name_TX = m_Cust_Group_Name_TX
		m_OrgAccount_Set_Name_TX = m_Account_Set_Name_TX
		MyBase.AcceptChanges()
	End Sub

    ''' <summary>
    ''' Only the first BeginEdit of an edit session takes the snapshot. For example, if ExtPrice is
    ''' 5, BeginEdit is called, ExtPrice is set to 7 and BeginEdit is called again, m_OldExtPrice
    ''' stays 5, so CancelEdit still goes back to 5.
    ''' </summary>
    Public Overrides Sub BeginEdit()
		If(m_Editing = False) Then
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
			m_OldAccount_Set_ID = m_Account_Set_ID
			m_OldTaxableSales = m_TaxableSales
			m_OldNonTaxableSales = m_NonTaxableSales
			m_OldTax_NR = m_Tax_NR
			m_OldReg_Num_NR = m_Reg_Num_NR
			m_OldCust_ID = m_Cust_ID
			m_OldCust_Group_ID = m_Cust_Group_ID
			m_OldCust_Group_Name_TX = m_Cust_Group_Name_TX
			m_OldAccount_Set_Name_TX = m_Account_Set_Name_TX
		End If

		m_Editing = true
	End Sub 

    ''' <summary>
    ''' Writes the snapshot straight into the fields, so bound listeners get no property-changed
    ''' notifications for the restored values; without an earlier BeginEdit nothing is restored.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If(m_Editing) Then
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
			m_Account_Set_ID = m_OldAccount_Set_ID
			m_TaxableSales = m_OldTaxableSales
			m_NonTaxableSales = m_OldNonTaxableSales
			m_Tax_NR = m_OldTax_NR
			m_Reg_Num_NR = m_OldReg_Num_NR
			m_Cust_ID = m_OldCust_ID
			m_Cust_Group_ID = m_OldCust_Group_ID
			m_Cust_Group_Name_TX = m_OldCust_Group_Name_TX
			m_Account_Set_Name_TX = m_OldAccount_Set_Name_TX
        End If

        ' This check does not depend on m_Editing, so CancelEdit removes a new object that has a
        ' parent even when no edit was started; the parent reference itself is left in place.
        If(m_NewObject = True And m_ParentList IsNot Nothing ) Then
            m_ParentList.Remove(Me)
        End If

		' Ends the session, so the next BeginEdit takes a fresh snapshot.
		m_Editing = False
    End Sub
	
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As Guid)
			m_DtoGUID = value			
		End Set
	End Property

	''' <summary>
	''' The getter hands out a new nullable built from the stored value, and Nothing when the field
	''' has no value.
	''' </summary>
	Public Property ExtPrice() As Decimal?
		Get
			If Not m_ExtPrice.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_ExtPrice.Value)
			End If
		End Get
		Set(value As Decimal?)
			' The three branches cover Nothing to a value, a value to Nothing, and one value to a
			' different one; an equal value falls through, and then neither the field nor any
			' listener is touched. Decimal equality is numeric, so replacing 10.0 with 10.00
			' counts as no change and the stored scale stays 10.0.
			If(value IsNot Nothing And m_ExtPrice Is Nothing) Then
				m_ExtPrice = value
				NotifyPropertyChanged("ExtPrice")
			Elseif (m_ExtPrice IsNot Nothing And value Is Nothing) Then
				m_ExtPrice = value
				NotifyPropertyChanged("ExtPrice")
			Elseif (value IsNot Nothing AndAlso m_ExtPrice IsNot Nothing AndAlso value.Equals(m_ExtPrice) = False) Then
				m_ExtPrice = value
				NotifyPropertyChanged("ExtPrice")			
			End If
			
		End Set
	End Property
	''' <summary>
	''' Same rules as ExtPrice: a notification is raised only when the nullable state or the numeric
	''' value actually changes.
	''' </summary>
	Public Property Dept_ID() As Decimal?
		Get
			If Not m_Dept_ID.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_Dept_ID.Value)
			End If
		End Get
		Set(value As Decimal?)
			If(value IsNot Nothing And m_Dept_ID Is Nothing) Then
				m_Dept_ID = value
				NotifyPropertyChanged("Dept_ID")
			Elseif (m_Dept_ID IsNot Nothing And value Is Nothing) Then
				m_Dept_ID = value
				NotifyPropertyChanged("Dept_ID")
			Elseif (value IsNot Nothing AndAlso m_Dept_ID IsNot Nothing AndAlso value.Equals(m_Dept_ID) = False) Then
				m_Dept_ID = value
				NotifyPropertyChanged("Dept_ID")			
			End If
			
		End Set
	End Property
	Public Property Category_ID() As Decimal?
		Get
			If Not m_Category_ID.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_Category_ID.Value)
			End If
		End Get
		Set(value As Decimal?)
			If(value IsNot Nothing And m_Category_ID Is Nothing) Then
				m_Category_ID = value
				NotifyPropertyChanged("Category_ID")
			Elseif (m_Category_ID IsNot Nothing And value Is Nothing) Then
				m_Category_ID = value
				NotifyPropertyChanged("Category_ID")
			Elseif (value IsNot Nothing AndAlso m_Category_ID IsNot Nothing AndAlso value.Equals(m_Category_ID) = False) Then
				m_Category_ID = value
				NotifyPropertyChanged("Category_ID")			
			End If
			
		End Set
	End Property
	Public Property Sub_Category_ID() As Decimal?
		Get
			If Not m_Sub_Category_ID.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_Sub_Category_ID.Value)
			End If
		End Get
		Set(value As Decimal?)
			If(value IsNot Nothing And m_Sub_Category_ID Is Nothing) Then
				m_Sub_Category_ID = value
				NotifyPropertyChanged("Sub_Category_ID")
			Elseif (m_Sub_Category_ID IsNot Nothing And value Is Nothing) Then
				m_Sub_Category_ID = value
				NotifyPropertyChanged("Sub_Category_ID")
			Elseif (value IsNot Nothing AndAlso m_Sub_Category_ID IsNot Nothing AndAlso value.Equals(m_Sub_Category_ID) = False) Then
				m_Sub_Category_ID = value
				NotifyPropertyChanged("Sub_Category_ID")			
			End If
			
		End Set
	End Property
	''' <summary>
	''' The string setters treat Nothing and the empty string alike, so a switch between them is
	''' never stored. If m_Dept is Nothing and "" is assigned, no branch matches and m_Dept stays
	''' Nothing. Other comparisons are ordinal and case-sensitive, so "Bakery" to "BAKERY" is stored
	''' and notified.
	''' </summary>
	Public Property Dept() As String
		Get
			Return m_Dept
		End Get
		Set(value As String)
			If(Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept)) Then
				m_Dept = value
				NotifyPropertyChanged("Dept")
			Elseif (Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value)) Then
				m_Dept = value
				NotifyPropertyChanged("Dept")
			Elseif (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso value.Equals(m_Dept) = False) Then
				m_Dept = value
				NotifyPropertyChanged("Dept")			
			End If
			
		End Set
	End Property
	Public Property Category() As String
		Get
			Return m_Category
		End Get
		Set(value As String)
			If(Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category)) Then
				m_Category = value
				NotifyPropertyChanged("Category")
			Elseif (Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(value)) Then
				m_Category = value
				NotifyPropertyChanged("Category")
			Elseif (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category) AndAlso value.Equals(m_Category) = False) Then
				m_Category = value
				NotifyPropertyChanged("Category")			
			End If
			
		End Set
	End Property
	Public Property SubCategory() As String
		Get
			Return m_SubCategory
		End Get
		Set(value As String)
			If(Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SubCategory)) Then
				m_SubCategory = value
				NotifyPropertyChanged("SubCategory")
			Elseif (Not String.IsNullOrEmpty(m_SubCategory) And String.IsNullOrEmpty(value)) Then
				m_SubCategory = value
				NotifyPropertyChanged("SubCategory")
			Elseif (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SubCategory) AndAlso value.Equals(m_SubCategory) = False) Then
				m_SubCategory = value
				NotifyPropertyChanged("SubCategory")			
			End If
			
		End Set
	End Property
	Public Property Store_ID() As Decimal?
		Get
			If Not m_Store_ID.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_Store_ID.Value)
			End If
		End Get
		Set(value As Decimal?)
			If(value IsNot Nothing And m_Store_ID Is Nothing) Then
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID")
			Elseif (m_Store_ID IsNot Nothing And value Is Nothing) Then
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID")
			Elseif (value IsNot Nothing AndAlso m_Store_ID IsNot Nothing AndAlso value.Equals(m_Store_ID) = False) Then
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID")			
			End If
			
		End Set
	End Property
	''' <summary>
	''' DateTime equality compares ticks and ignores Kind, so assigning the same instant with a
	''' different Kind is not stored and the old Kind remains.
	''' </summary>
	Public Property Sale_DT() As DateTime?
		Get
			If Not m_Sale_DT.HasValue Then
				Return Nothing
			Else
				Return New DateTime?(m_Sale_DT.Value)
			End If
		End Get
		Set(value As DateTime?)
			' A change between Nothing and a date always notifies, whichever direction it goes.
			If(value IsNot Nothing And m_Sale_DT Is Nothing) Then
				m_Sale_DT = value
				NotifyPropertyChanged("Sale_DT")
			Elseif (m_Sale_DT IsNot Nothing And value Is Nothing) Then
				m_Sale_DT = value
				NotifyPropertyChanged("Sale_DT")
			Elseif (value IsNot Nothing AndAlso m_Sale_DT IsNot Nothing AndAlso value.Equals(m_Sale_DT) = False) Then
				m_Sale_DT = value
				NotifyPropertyChanged("Sale_DT")			
			End If
			
		End Set
	End Property
	Public Property StoreName() As String
		Get
			Return m_StoreName
		End Get
		Set(value As String)
			If(Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_StoreName)) Then
				m_StoreName = value
				NotifyPropertyChanged("StoreName")
			Elseif (Not String.IsNullOrEmpty(m_StoreName) And String.IsNullOrEmpty(value)) Then
				m_StoreName = value
				NotifyPropertyChanged("StoreName")
			Elseif (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_StoreName) AndAlso value.Equals(m_StoreName) = False) Then
				m_StoreName = value
				NotifyPropertyChanged("StoreName")			
			End If
			
		End Set
	End Property
	''' <summary>
	''' Any string is accepted; the setter does not check the content against particular letters.
	''' </summary>
	Public Property Tax_YN() As String
		Get
			Return m_Tax_YN
		End Get
		Set(value As String)
			If(Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_YN)) Then
				m_Tax_YN = value
				NotifyPropertyChanged("Tax_YN")
			Elseif (Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(value)) Then
				m_Tax_YN = value
				NotifyPropertyChanged("Tax_YN")
			Elseif (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso value.Equals(m_Tax_YN) = False) Then
				m_Tax_YN = value
				NotifyPropertyChanged("Tax_YN")			
			End If
			
		End Set
	End Property
	Public Property Account_Set_ID() As Decimal?
		Get
			If Not m_Account_Set_ID.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_Account_Set_ID.Value)
			End If
		End Get
		Set(value As Decimal?)
			If(value IsNot Nothing And m_Account_Set_ID Is Nothing) Then
				m_Account_Set_ID = value
				NotifyPropertyChanged("Account_Set_ID")
			Elseif (m_Account_Set_ID IsNot Nothing And value Is Nothing) Then
				m_Account_Set_ID = value
				NotifyPropertyChanged("Account_Set_ID")
			Elseif (value IsNot Nothing AndAlso m_Account_Set_ID IsNot Nothing AndAlso value.Equals(m_Account_Set_ID) = False) Then
				m_Account_Set_ID = value
				NotifyPropertyChanged("Account_Set_ID")			
			End If
			
		End Set
	End Property
	''' <summary>
	''' TaxableSales and NonTaxableSales are stored independently; neither setter recalculates or
	''' checks the other, or ExtPrice.
	''' </summary>
	Public Property TaxableSales() As Decimal?
		Get
			If Not m_TaxableSales.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_TaxableSales.Value)
			End If
		End Get
		Set(value As Decimal?)
			If(value IsNot Nothing And m_TaxableSales Is Nothing) Then
				m_TaxableSales = value
				NotifyPropertyChanged("TaxableSales")
			Elseif (m_TaxableSales IsNot Nothing And value Is Nothing) Then
				m_TaxableSales = value
				NotifyPropertyChanged("TaxableSales")
			Elseif (value IsNot Nothing AndAlso m_TaxableSales IsNot Nothing AndAlso value.Equals(m_TaxableSales) = False) Then
				m_TaxableSales = value
				NotifyPropertyChanged("TaxableSales")			
			End If
			
		End Set
	End Property
	Public Property NonTaxableSales() As Decimal?
		Get
			If Not m_NonTaxableSales.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_NonTaxableSales.Value)
			End If
		End Get
		Set(value As Decimal?)
			If(value IsNot Nothing And m_NonTaxableSales Is Nothing) Then
				m_NonTaxableSales = value
				NotifyPropertyChanged("NonTaxableSales")
			Elseif (m_NonTaxableSales IsNot Nothing And value Is Nothing) Then
				m_NonTaxableSales = value
				NotifyPropertyChanged("NonTaxableSales")
			Elseif (value IsNot Nothing AndAlso m_NonTaxableSales IsNot Nothing AndAlso value.Equals(m_NonTaxableSales) = False) Then
				m_NonTaxableSales = value
				NotifyPropertyChanged("NonTaxableSales")			
			End If
			
		End Set
	End Property
	Public Property Tax_NR() As Decimal?
		Get
			If Not m_Tax_NR.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_Tax_NR.Value)
			End If
		End Get
		Set(value As Decimal?)
			If(value IsNot Nothing And m_Tax_NR Is Nothing) Then
				m_Tax_NR = value
				NotifyPropertyChanged("Tax_NR")
			Elseif (m_Tax_NR IsNot Nothing And value Is Nothing) Then
				m_Tax_NR = value
				NotifyPropertyChanged("Tax_NR")
			Elseif (value IsNot Nothing AndAlso m_Tax_NR IsNot Nothing AndAlso value.Equals(m_Tax_NR) = False) Then
				m_Tax_NR = value
				NotifyPropertyChanged("Tax_NR")			
			End If
			
		End Set
	End Property
	Public Property Reg_Num_NR() As Decimal?
		Get
			If Not m_Reg_Num_NR.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_Reg_Num_NR.Value)
			End If
		End Get
		Set(value As Decimal?)
			If(value IsNot Nothing And m_Reg_Num_NR Is Nothing) Then
				m_Reg_Num_NR = value
				NotifyPropertyChanged("Reg_Num_NR")
			Elseif (m_Reg_Num_NR IsNot Nothing And value Is Nothing) Then
				m_Reg_Num_NR = value
				NotifyPropertyChanged("Reg_Num_NR")
			Elseif (value IsNot Nothing AndAlso m_Reg_Num_NR IsNot Nothing AndAlso value.Equals(m_Reg_Num_NR) = False) Then
				m_Reg_Num_NR = value
				NotifyPropertyChanged("Reg_Num_NR")			
			End If
			
		End Set
	End Property
	Public Property Cust_ID() As Decimal?
		Get
			If Not m_Cust_ID.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_Cust_ID.Value)
			End If
		End Get
		Set(value As Decimal?)
			If(value IsNot Nothing And m_Cust_ID Is Nothing) Then
				m_Cust_ID = value
				NotifyPropertyChanged("Cust_ID")
			Elseif (m_Cust_ID IsNot Nothing And value Is Nothing) Then
				m_Cust_ID = value
				NotifyPropertyChanged("Cust_ID")
			Elseif (value IsNot Nothing AndAlso m_Cust_ID IsNot Nothing AndAlso value.Equals(m_Cust_ID) = False) Then
				m_Cust_ID = value
				NotifyPropertyChanged("Cust_ID")			
			End If
			
		End Set
	End Property
	Public Property Cust_Group_ID() As Decimal?
		Get
			If Not m_Cust_Group_ID.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_Cust_Group_ID.Value)
			End If
		End Get
		Set(value As Decimal?)
			If(value IsNot Nothing And m_Cust_Group_ID Is Nothing) Then
				m_Cust_Group_ID = value
				NotifyPropertyChanged("Cust_Group_ID")
			Elseif (m_Cust_Group_ID IsNot Nothing And value Is Nothing) Then
				m_Cust_Group_ID = value
				NotifyPropertyChanged("Cust_Group_ID")
			Elseif (value IsNot Nothing AndAlso m_Cust_Group_ID IsNot Nothing AndAlso value.Equals(m_Cust_Group_ID) = False) Then
				m_Cust_Group_ID = value
				NotifyPropertyChanged("Cust_Group_ID")			
			End If
			
		End Set
	End Property
	''' <summary>
	''' Same empty/Nothing rules as Dept: clearing a name that is already empty or Nothing raises no
	''' notification.
	''' </summary>
	Public Property Cust_Group_Name_TX() As String
		Get
			Return m_Cust_Group_Name_TX
		End Get
		Set(value As String)
			If(Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cust_Group_Name_TX)) Then
				m_Cust_Group_Name_TX = value
				NotifyPropertyChanged("Cust_Group_Name_TX")
			Elseif (Not String.IsNullOrEmpty(m_Cust_Group_Name_TX) And String.IsNullOrEmpty(value)) Then
				m_Cust_Group_Name_TX = value
				NotifyPropertyChanged("Cust_Group_Name_TX")
			Elseif (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cust_Group_Name_TX) AndAlso value.Equals(m_Cust_Group_Name_TX) = False) Then
				m_Cust_Group_Name_TX = value
				NotifyPropertyChanged("Cust_Group_Name_TX")			
			End If
			
		End Set
	End Property
	Public Property Account_Set_Name_TX() As String
		Get
			Return m_Account_Set_Name_TX
		End Get
		Set(value As String)
			If(Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Account_Set_Name_TX)) Then
				m_Account_Set_Name_TX = value
				NotifyPropertyChanged("Account_Set_Name_TX")
			Elseif (Not String.IsNullOrEmpty(m_Account_Set_Name_TX) And String.IsNullOrEmpty(value)) Then
				m_Account_Set_Name_TX = value
				NotifyPropertyChanged("Account_Set_Name_TX")
			Elseif (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Account_Set_Name_TX) AndAlso value.Equals(m_Account_Set_Name_TX) = False) Then
				m_Account_Set_Name_TX = value
				NotifyPropertyChanged("Account_Set_Name_TX")			
			End If
			
		End Set
	End Property
	''' <summary>
	''' Each Original* property returns the value recorded by the last AcceptChanges, not the value
	''' at the start of the current edit; that value is held separately in the m_Old* fields.
	''' </summary>
	Public ReadOnly Property OriginalExtPrice() As Decimal?
		Get
		Return m_OrgExtPrice
		End Get
	End Property
	
	Public ReadOnly Property OriginalDept_ID() As Decimal?
		Get
		Return m_OrgDept_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalCategory_ID() As Decimal?
		Get
		Return m_OrgCategory_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalSub_Category_ID() As Decimal?
		Get
		Return m_OrgSub_Category_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalDept() As String
		Get
		Return m_OrgDept
		End Get
	End Property
	
	Public ReadOnly Property OriginalCategory() As String
		Get
		Return m_OrgCategory
		End Get
	End Property
	
	Public ReadOnly Property OriginalSubCategory() As String
		Get
		Return m_OrgSubCategory
		End Get
	End Property
	
	Public ReadOnly Property OriginalStore_ID() As Decimal?
		Get
		Return m_OrgStore_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalSale_DT() As DateTime?
		Get
		Return m_OrgSale_DT
		End Get
	End Property
	
	Public ReadOnly Property OriginalStoreName() As String
		Get
		Return m_OrgStoreName
		End Get
	End Property
	
	Public ReadOnly Property OriginalTax_YN() As String
		Get
		Return m_OrgTax_YN
		End Get
	End Property
	
	Public ReadOnly Property OriginalAccount_Set_ID() As Decimal?
		Get
		Return m_OrgAccount_Set_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalTaxableSales() As Decimal?
		Get
		Return m_OrgTaxableSales
		End Get
	End Property
	
	Public ReadOnly Property OriginalNonTaxableSales() As Decimal?
		Get
		Return m_OrgNonTaxableSales
		End Get
	End Property
	
	Public ReadOnly Property OriginalTax_NR() As Decimal?
		Get
		Return m_OrgTax_NR
		End Get
	End Property
	
	Public ReadOnly Property OriginalReg_Num_NR() As Decimal?
		Get
		Return m_OrgReg_Num_NR
		End Get
	End Property
	
	Public ReadOnly Property OriginalCust_ID() As Decimal?
		Get
		Return m_OrgCust_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalCust_Group_ID() As Decimal?
		Get
		Return m_OrgCust_Group_ID
		End Get
	End Property
	
	Public ReadOnly Property OriginalCust_Group_Name_TX() As String
		Get
		Return m_OrgCust_Group_Name_TX
		End Get
	End Property
	
	Public ReadOnly Property OriginalAccount_Set_Name_TX() As String
		Get
		Return m_OrgAccount_Set_Name_TX
		End Get
	End Property
	
	''' <summary>
	''' Always returns Nothing, so rows of this type expose no key value through PkId.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Nothing
		End Get
	End Property
	
	''' <summary>
	''' Loads and accepts in one call, so after loading the Original* values equal the loaded ones.
	''' </summary>
	Public Sub LoadDataFromDto(dto As dtoV_SalesSummaryWithTaxAndCustGroup)
		LoadDataFromDto(dto, True)
	End Sub
	''' <summary>
	''' Values go through the property setters, so a field only changes when the dto value differs
	''' by the setters' rules. For example, a dto Dept of "" leaves an existing Nothing as it is. A
	''' Nothing dto throws at the first dto access, after StartDataLoad has run and before
	''' EndDataLoad.
	''' </summary>
	Public Sub LoadDataFromDto(dto As dtoV_SalesSummaryWithTaxAndCustGroup, Accept As Boolean)
		MyBase.StartDataLoad()
		m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		' IsDeleted comes from the base class and is taken from the dto before any data field is
		' set.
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
		Me.Account_Set_ID = dto.Account_Set_ID
		Me.TaxableSales = dto.TaxableSales
		Me.NonTaxableSales = dto.NonTaxableSales
		Me.Tax_NR = dto.Tax_NR
		Me.Reg_Num_NR = dto.Reg_Num_NR
		Me.Cust_ID = dto.Cust_ID
		Me.Cust_Group_ID = dto.Cust_Group_ID
		Me.Cust_Group_Name_TX = dto.Cust_Group_Name_TX
		Me.Account_Set_Name_TX = dto.Account_Set_Name_TX
		MyBase.EndDataLoad()
		' Passing False keeps the earlier accepted snapshot, so the Original* properties still
		' show the previous values while the current ones show the loaded values.
		If Accept Then
			AcceptChanges()
		End If
		
		' Child data is loaded only after the accept step, so whatever it loads is not covered by
		' this object's own AcceptChanges call.
		LoadDataInChildDtos()
	End Sub

    ''' <summary>
    ''' Always builds a new dto rather than updating the loaded one, so changes made to the returned
    ''' dto do not reach the one passed to LoadDataFromDto.
    ''' </summary>
    Public Function GetDto() As dtoV_SalesSummaryWithTaxAndCustGroup
        m_Dto = New dtoV_SalesSummaryWithTaxAndCustGroup()
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
        ' The two flags are exclusive: an inserted row sets only IsInserted and leaves HasChanges
        ' at the dto's default, even if it was edited after insertion.
        If (IsInserted) Then
            m_Dto.IsInserted = True
		Elseif(HasChanges) Then
			m_Dto.HasChanges = True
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
		m_Dto.Account_Set_ID = Me.Account_Set_ID
		m_Dto.TaxableSales = Me.TaxableSales
		m_Dto.NonTaxableSales = Me.NonTaxableSales
		m_Dto.Tax_NR = Me.Tax_NR
		m_Dto.Reg_Num_NR = Me.Reg_Num_NR
		m_Dto.Cust_ID = Me.Cust_ID
		m_Dto.Cust_Group_ID = Me.Cust_Group_ID
		m_Dto.Cust_Group_Name_TX = Me.Cust_Group_Name_TX
		m_Dto.Account_Set_Name_TX = Me.Account_Set_Name_TX
		' Child dtos are gathered after the scalar fields are copied.
		GetChildDtos()
        Return m_Dto
    End Function
    
	''' <summary>
	''' Creates the copy with the default constructor and then copies values through the setters.
	''' Because the new object's fields start as Nothing, only non-Nothing and non-empty values are
	''' stored, so an empty string in the source stays Nothing in the clone. IsDeleted, ParentList,
	''' the snapshots and the Total* values are not copied.
	''' </summary>
	Public Function GetClone() As V_SalesSummaryWithTaxAndCustGroup
		Return new V_SalesSummaryWithTaxAndCustGroup() With { 
			.DtoGUID = Guid.NewGuid(), 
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
			.Account_Set_ID = Me.Account_Set_ID, 
			.TaxableSales = Me.TaxableSales, 
			.NonTaxableSales = Me.NonTaxableSales, 
			.Tax_NR = Me.Tax_NR, 
			.Reg_Num_NR = Me.Reg_Num_NR, 
			.Cust_ID = Me.Cust_ID, 
			.Cust_Group_ID = Me.Cust_Group_ID, 
			.Cust_Group_Name_TX = Me.Cust_Group_Name_TX, 
			.Account_Set_Name_TX = Me.Account_Set_Name_TX
		}
	End Function
	
End Class
