''' <summary>
''' Business record for one sale line, held by SaleDtlCollection (alone or under a V_Sale).
''' </summary>
Public Class SaleDtl
	Inherits GalriVik.BaseBizDataObject

#Region "Private Members"

	''' <summary>
	''' Points at the dto last loaded or built. LoadDataFromDto stores the caller's and GetDto
	''' stores a new one. In both cases it is set before LoadDataInChildDtos or GetChildDtos runs,
	''' so the current dto is in place during those calls.
	''' </summary>
	Private m_Dto As PosCommon.dtoSaleDtl

#End Region

#Region "Class Overrides"

	''' <summary>
	''' A new sale line starts active ("Y").
	''' </summary>
	Public Overrides Sub LoadDefaults()

		' Set through the Activ_YN setter, so it is assigned and notified only if the current
		' value differs from "Y". A line loaded from a dto afterwards takes the dto's Activ_YN,
		' which replaces this default.
		Activ_YN = "Y"

	End Sub

#End Region

#Region "Constructors"

	Public Sub New()

		' Every SaleDtl, including copies made by GetClone, passes through LoadNew before any of
		' its properties is assigned.
		LoadNew()

	End Sub

#End Region

#Region "Parent List"

	''' <summary>
	''' Stays Nothing unless set from outside. CancelEdit reads it to drop a new line from its list.
	''' GetClone leaves the copy's ParentList unset, so cancelling an edit on a copy never removes
	''' it from any list.
	''' </summary>
	Friend m_ParentList As SaleDtlCollection

	Public Property ParentList As SaleDtlCollection
		Get
			Return m_ParentList
		End Get
		Set(value As SaleDtlCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Public Overrides"

	''' <summary>
	''' Only the first BeginEdit takes the snapshot that CancelEdit restores.
	''' </summary>
	Public Overrides Sub BeginEdit()

		' Only the first BeginEdit of an edit records the snapshot. Example: Qty_Sold_NR is 2;
		' BeginEdit, set 3, BeginEdit again, set 4, CancelEdit. Qty_Sold_NR is back to 2, because
		' the second call did not overwrite the snapshot with 3.
		If Not m_Editing Then

			' The snapshot reads backing fields directly. DtoGUID and IsDeleted are not part of
			' it, so CancelEdit leaves them unchanged.
			m_OldSale_Dtl_ID = m_Sale_Dtl_ID
			m_OldSale_ID = m_Sale_ID
			m_OldItem_ID = m_Item_ID
			m_OldSku_TX = m_Sku_TX
			m_OldName_TX = m_Name_TX
			m_OldQty_Sold_NR = m_Qty_Sold_NR
			m_OldUnit_Price_NR = m_Unit_Price_NR
			m_OldTax_YN = m_Tax_YN
			m_OldPercent_NR = m_Percent_NR
			m_OldScan_TX = m_Scan_TX
			m_OldRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
			m_OldERRCRCT_YN = m_ERRCRCT_YN
			m_OldCalc_Qty_Sold = m_Calc_Qty_Sold
			m_OldSale_Dtl_DT = m_Sale_Dtl_DT
			m_OldPOS_Sale_Dtl_ID = m_POS_Sale_Dtl_ID
			' Old_Price_NR is an ordinary data field, unrelated to the snapshot mechanism. Its own
			' snapshot copy is m_OldOld_Price_NR, the usual m_Old prefix added to its name.
			m_OldOld_Price_NR = m_Old_Price_NR
			m_OldParent_POS_Sale_Dtl_ID = m_Parent_POS_Sale_Dtl_ID
			m_OldReturn_ID = m_Return_ID
			m_OldPOS_Discountable_YN = m_POS_Discountable_YN
			m_OldFood_Stamps_YN = m_Food_Stamps_YN
			m_OldDept_ID = m_Dept_ID
			m_OldCategory_ID = m_Category_ID
			m_OldSub_Category_ID = m_Sub_Category_ID
			m_OldCost_NR = m_Cost_NR
			m_OldReg_Sell_Price_NR = m_Reg_Sell_Price_NR
			m_OldPOS_Sale_NR = m_POS_Sale_NR
			m_OldDol_Sold_NR = m_Dol_Sold_NR
			m_OldAccount_Tx = m_Account_Tx
			m_OldCreat_BY = m_Creat_BY
			m_OldCreat_DT = m_Creat_DT
			m_OldMod_BY = m_Mod_BY
			m_OldMod_DT = m_Mod_DT
			m_OldActiv_YN = m_Activ_YN
			m_OldStore_ID = m_Store_ID
			m_OldExt_Price_NR = m_Ext_Price_NR
			m_OldRef_Price_CD = m_Ref_Price_CD
			m_OldTrans_DT = m_Trans_DT
			m_OldVoid_YN = m_Void_YN
			m_OldModifiers_TX = m_Modifiers_TX
			m_OldRef_Cust_Group_ID = m_Ref_Cust_Group_ID
			m_OldCust_ID = m_Cust_ID
			m_OldParent_POS_SALE_NR = m_Parent_POS_SALE_NR
		End If

		' Set whether or not a snapshot was just taken. Within this class, CancelEdit is the only
		' place that sets it back to False.
		m_Editing = True

	End Sub

	''' <summary>
	''' The restore writes backing fields directly, so no change notifications are raised. A new
	''' object that belongs to a parent list is removed from that list.
	''' </summary>
	Public Overrides Sub CancelEdit()

		' If BeginEdit was never called, nothing is restored here. The parent-list removal and the
		' m_Editing reset below run regardless.
		If m_Editing Then

			' Each field is restored from its own snapshot value with no dependence on the others,
			' so the order of these assignments does not affect the result.
			m_Sale_Dtl_ID = m_OldSale_Dtl_ID
			m_Sale_ID = m_OldSale_ID
			m_Item_ID = m_OldItem_ID
			m_Sku_TX = m_OldSku_TX
			m_Name_TX = m_OldName_TX
			m_Qty_Sold_NR = m_OldQty_Sold_NR
			m_Unit_Price_NR = m_OldUnit_Price_NR
			m_Tax_YN = m_OldTax_YN
			m_Percent_NR = m_OldPercent_NR
			m_Scan_TX = m_OldScan_TX
			m_Ref_Sale_Dtl_CD = m_OldRef_Sale_Dtl_CD
			m_ERRCRCT_YN = m_OldERRCRCT_YN
			m_Calc_Qty_Sold = m_OldCalc_Qty_Sold
			m_Sale_Dtl_DT = m_OldSale_Dtl_DT
			m_POS_Sale_Dtl_ID = m_OldPOS_Sale_Dtl_ID
			m_Old_Price_NR = m_OldOld_Price_NR
			m_Parent_POS_Sale_Dtl_ID = m_OldParent_POS_Sale_Dtl_ID
			m_Return_ID = m_OldReturn_ID
			m_POS_Discountable_YN = m_OldPOS_Discountable_YN
			m_Food_Stamps_YN = m_OldFood_Stamps_YN
			m_Dept_ID = m_OldDept_ID
			m_Category_ID = m_OldCategory_ID
			m_Sub_Category_ID = m_OldSub_Category_ID
			m_Cost_NR = m_OldCost_NR
			m_Reg_Sell_Price_NR = m_OldReg_Sell_Price_NR
			m_POS_Sale_NR = m_OldPOS_Sale_NR
			m_Dol_Sold_NR = m_OldDol_Sold_NR
			m_Account_Tx = m_OldAccount_Tx
			m_Creat_BY = m_OldCreat_BY
			m_Creat_DT = m_OldCreat_DT
			m_Mod_BY = m_OldMod_BY
			m_Mod_DT = m_OldMod_DT
			m_Activ_YN = m_OldActiv_YN
			m_Store_ID = m_OldStore_ID
			m_Ext_Price_NR = m_OldExt_Price_NR
			m_Ref_Price_CD = m_OldRef_Price_CD
			m_Trans_DT = m_OldTrans_DT
			m_Void_YN = m_OldVoid_YN
			m_Modifiers_TX = m_OldModifiers_TX
			m_Ref_Cust_Group_ID = m_OldRef_Cust_Group_ID
			m_Cust_ID = m_OldCust_ID
			m_Parent_POS_SALE_NR = m_OldParent_POS_SALE_NR
		End If

		' Both operands of And are always evaluated; for two Booleans the outcome matches AndAlso.
		' Removal depends only on m_NewObject and ParentList, not on whether an edit was open.
		If m_NewObject And m_ParentList IsNot Nothing Then

			m_ParentList.Remove(Me)

		End If

		' Reset last, so the next BeginEdit records a new snapshot of the values as they stand
		' then.
		m_Editing = False

	End Sub

#End Region

#Region "Data Properties"


	''' <summary>
	''' The setter has no change check and raises no notification. The value is outside the edit
	''' snapshot, is taken from the dto in LoadDataFromDto, and is replaced by a new GUID in
	''' GetClone.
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


	Private m_Sale_Dtl_ID As System.Nullable(Of Decimal)
	Public Property Sale_Dtl_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Sale_Dtl_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Assigns and notifies only on a real change; Nothing and a value count as different.
			If Not Nullable.Equals(value, Me.m_Sale_Dtl_ID) Then
				Me.m_Sale_Dtl_ID = value
				' The name string has to match the property name exactly; renaming the property
				' means renaming this text as well.
				Me.NotifyPropertyChanged("Sale_Dtl_ID")
			End If
		End Set
	End Property


	''' <summary>
	''' Held as a plain value. Nothing in this class ties it to a Sale object, so a change to a
	''' header's Sale_ID does not reach its lines unless they are set as well.
	''' </summary>
	Private m_Sale_ID As System.Nullable(Of Decimal)
	Public Property Sale_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Sale_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Sale_ID) Then
				Me.m_Sale_ID = value
				Me.NotifyPropertyChanged("Sale_ID")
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


	Private m_Sku_TX As String
	Public Property Sku_TX() As String
		Get
			Return Me.m_Sku_TX
		End Get
		Set(ByVal value As String)
			' VB string comparison counts Nothing and "" as equal, so neither replaces the other.
			If value <> Me.m_Sku_TX Then
				Me.m_Sku_TX = value
				Me.NotifyPropertyChanged("Sku_TX")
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


	''' <summary>
	''' No other field is derived from it here. Setting Qty_Sold_NR leaves Ext_Price_NR, Dol_Sold_NR
	''' and Calc_Qty_Sold as they were, so code that needs them to agree must set each one.
	''' </summary>
	Private m_Qty_Sold_NR As System.Nullable(Of Decimal)
	Public Property Qty_Sold_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Qty_Sold_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Qty_Sold_NR) Then
				Me.m_Qty_Sold_NR = value
				Me.NotifyPropertyChanged("Qty_Sold_NR")
			End If
		End Set
	End Property


	Private m_Unit_Price_NR As System.Nullable(Of Decimal)
	Public Property Unit_Price_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Unit_Price_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Nullable.Equals compares Decimal values, so 1.5 and 1.50 are equal. Assigning 1.50
			' when 1.5 is held keeps 1.5 and raises no notification.
			If Not Nullable.Equals(value, Me.m_Unit_Price_NR) Then
				Me.m_Unit_Price_NR = value
				Me.NotifyPropertyChanged("Unit_Price_NR")
			End If
		End Set
	End Property


	Private m_Tax_YN As String
	Public Property Tax_YN() As String
		Get
			Return Me.m_Tax_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Tax_YN Then
				Me.m_Tax_YN = value
				Me.NotifyPropertyChanged("Tax_YN")
			End If
		End Set
	End Property


	''' <summary>
	''' Stored exactly as given, with no range check; values such as 150 or -5 are accepted.
	''' </summary>
	Private m_Percent_NR As System.Nullable(Of Decimal)
	Public Property Percent_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Percent_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Percent_NR) Then
				Me.m_Percent_NR = value
				Me.NotifyPropertyChanged("Percent_NR")
			End If
		End Set
	End Property


	Private m_Scan_TX As String
	Public Property Scan_TX() As String
		Get
			Return Me.m_Scan_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Scan_TX Then
				Me.m_Scan_TX = value
				Me.NotifyPropertyChanged("Scan_TX")
			End If
		End Set
	End Property


	Private m_Ref_Sale_Dtl_CD As String
	Public Property Ref_Sale_Dtl_CD() As String
		Get
			Return Me.m_Ref_Sale_Dtl_CD
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Ref_Sale_Dtl_CD Then
				Me.m_Ref_Sale_Dtl_CD = value
				Me.NotifyPropertyChanged("Ref_Sale_Dtl_CD")
			End If
		End Set
	End Property


	Private m_ERRCRCT_YN As String
	Public Property ERRCRCT_YN() As String
		Get
			Return Me.m_ERRCRCT_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_ERRCRCT_YN Then
				Me.m_ERRCRCT_YN = value
				Me.NotifyPropertyChanged("ERRCRCT_YN")
			End If
		End Set
	End Property


	''' <summary>
	''' Unlike most numeric fields it has no _NR suffix, but it uses the same Nullable(Of Decimal)
	''' setter as the others.
	''' </summary>
	Private m_Calc_Qty_Sold As System.Nullable(Of Decimal)
	Public Property Calc_Qty_Sold() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Calc_Qty_Sold
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Calc_Qty_Sold) Then
				Me.m_Calc_Qty_Sold = value
				Me.NotifyPropertyChanged("Calc_Qty_Sold")
			End If
		End Set
	End Property


	Private m_Sale_Dtl_DT As System.Nullable(Of DateTime)
	Public Property Sale_Dtl_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Sale_Dtl_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If Not Nullable.Equals(value, Me.m_Sale_Dtl_DT) Then
				Me.m_Sale_Dtl_DT = value
				Me.NotifyPropertyChanged("Sale_Dtl_DT")
			End If
		End Set
	End Property


	Private m_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)
	Public Property POS_Sale_Dtl_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_POS_Sale_Dtl_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_POS_Sale_Dtl_ID) Then
				Me.m_POS_Sale_Dtl_ID = value
				Me.NotifyPropertyChanged("POS_Sale_Dtl_ID")
			End If
		End Set
	End Property


	Private m_Old_Price_NR As System.Nullable(Of Decimal)
	Public Property Old_Price_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Old_Price_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Old_Price_NR) Then
				Me.m_Old_Price_NR = value
				Me.NotifyPropertyChanged("Old_Price_NR")
			End If
		End Set
	End Property


	''' <summary>
	''' Stored as given; nothing here checks that it refers to another line in the same list.
	''' </summary>
	Private m_Parent_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)
	Public Property Parent_POS_Sale_Dtl_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Parent_POS_Sale_Dtl_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Parent_POS_Sale_Dtl_ID) Then
				Me.m_Parent_POS_Sale_Dtl_ID = value
				Me.NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
			End If
		End Set
	End Property


	Private m_Return_ID As System.Nullable(Of Decimal)
	Public Property Return_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Return_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Return_ID) Then
				Me.m_Return_ID = value
				Me.NotifyPropertyChanged("Return_ID")
			End If
		End Set
	End Property


	Private m_POS_Discountable_YN As String
	Public Property POS_Discountable_YN() As String
		Get
			Return Me.m_POS_Discountable_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_POS_Discountable_YN Then
				Me.m_POS_Discountable_YN = value
				Me.NotifyPropertyChanged("POS_Discountable_YN")
			End If
		End Set
	End Property


	Private m_Food_Stamps_YN As String
	Public Property Food_Stamps_YN() As String
		Get
			Return Me.m_Food_Stamps_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Food_Stamps_YN Then
				Me.m_Food_Stamps_YN = value
				Me.NotifyPropertyChanged("Food_Stamps_YN")
			End If
		End Set
	End Property


	Private m_Dept_ID As System.Nullable(Of Decimal)
	Public Property Dept_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Dept_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Dept_ID) Then
				Me.m_Dept_ID = value
				Me.NotifyPropertyChanged("Dept_ID")
			End If
		End Set
	End Property


	Private m_Category_ID As System.Nullable(Of Decimal)
	Public Property Category_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Category_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Category_ID) Then
				Me.m_Category_ID = value
				Me.NotifyPropertyChanged("Category_ID")
			End If
		End Set
	End Property


	Private m_Sub_Category_ID As System.Nullable(Of Decimal)
	Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Sub_Category_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Sub_Category_ID) Then
				Me.m_Sub_Category_ID = value
				Me.NotifyPropertyChanged("Sub_Category_ID")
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


	Private m_Reg_Sell_Price_NR As System.Nullable(Of Decimal)
	Public Property Reg_Sell_Price_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Reg_Sell_Price_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Reg_Sell_Price_NR) Then
				Me.m_Reg_Sell_Price_NR = value
				Me.NotifyPropertyChanged("Reg_Sell_Price_NR")
			End If
		End Set
	End Property


	Private m_POS_Sale_NR As System.Nullable(Of Decimal)
	Public Property POS_Sale_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_POS_Sale_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_POS_Sale_NR) Then
				Me.m_POS_Sale_NR = value
				Me.NotifyPropertyChanged("POS_Sale_NR")
			End If
		End Set
	End Property


	Private m_Dol_Sold_NR As System.Nullable(Of Decimal)
	Public Property Dol_Sold_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Dol_Sold_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Dol_Sold_NR) Then
				Me.m_Dol_Sold_NR = value
				Me.NotifyPropertyChanged("Dol_Sold_NR")
			End If
		End Set
	End Property


	Private m_Account_Tx As String
	Public Property Account_Tx() As String
		Get
			Return Me.m_Account_Tx
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Account_Tx Then
				Me.m_Account_Tx = value
				Me.NotifyPropertyChanged("Account_Tx")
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


	Private m_Activ_YN As String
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


	Private m_Store_ID As System.Nullable(Of Decimal)
	Public Property Store_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Store_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Store_ID) Then
				Me.m_Store_ID = value
				Me.NotifyPropertyChanged("Store_ID")
			End If
		End Set
	End Property


	''' <summary>
	''' Not computed from Qty_Sold_NR and Unit_Price_NR. With a quantity of 3 and a unit price of
	''' 2.50, Ext_Price_NR stays at whatever was last assigned until it is set itself.
	''' </summary>
	Private m_Ext_Price_NR As System.Nullable(Of Decimal)
	Public Property Ext_Price_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Ext_Price_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Ext_Price_NR) Then
				Me.m_Ext_Price_NR = value
				Me.NotifyPropertyChanged("Ext_Price_NR")
			End If
		End Set
	End Property


	Private m_Ref_Price_CD As String
	Public Property Ref_Price_CD() As String
		Get
			Return Me.m_Ref_Price_CD
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Ref_Price_CD Then
				Me.m_Ref_Price_CD = value
				Me.NotifyPropertyChanged("Ref_Price_CD")
			End If
		End Set
	End Property


	Private m_Trans_DT As System.Nullable(Of DateTime)
	Public Property Trans_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Trans_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If Not Nullable.Equals(value, Me.m_Trans_DT) Then
				Me.m_Trans_DT = value
				Me.NotifyPropertyChanged("Trans_DT")
			End If
		End Set
	End Property


	Private m_Void_YN As String
	Public Property Void_YN() As String
		Get
			Return Me.m_Void_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Void_YN Then
				Me.m_Void_YN = value
				Me.NotifyPropertyChanged("Void_YN")
			End If
		End Set
	End Property


	Private m_Modifiers_TX As String
	Public Property Modifiers_TX() As String
		Get
			Return Me.m_Modifiers_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Modifiers_TX Then
				Me.m_Modifiers_TX = value
				Me.NotifyPropertyChanged("Modifiers_TX")
			End If
		End Set
	End Property


	Private m_Ref_Cust_Group_ID As System.Nullable(Of Decimal)
	Public Property Ref_Cust_Group_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Ref_Cust_Group_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Ref_Cust_Group_ID) Then
				Me.m_Ref_Cust_Group_ID = value
				Me.NotifyPropertyChanged("Ref_Cust_Group_ID")
			End If
		End Set
	End Property


	Private m_Cust_ID As System.Nullable(Of Decimal)
	Public Property Cust_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Cust_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Cust_ID) Then
				Me.m_Cust_ID = value
				Me.NotifyPropertyChanged("Cust_ID")
			End If
		End Set
	End Property


	''' <summary>
	''' Separate from POS_Sale_NR; each is loaded, sent, snapshotted and cloned on its own.
	''' </summary>
	Private m_Parent_POS_SALE_NR As System.Nullable(Of Decimal)
	Public Property Parent_POS_SALE_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Parent_POS_SALE_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Parent_POS_SALE_NR) Then
				Me.m_Parent_POS_SALE_NR = value
				Me.NotifyPropertyChanged("Parent_POS_SALE_NR")
			End If
		End Set
	End Property


	''' <summary>
	''' The BeginEdit snapshot.
	''' </summary>
	Private m_OldSale_Dtl_ID As System.Nullable(Of Decimal)
	Private m_OldSale_ID As System.Nullable(Of Decimal)
	Private m_OldItem_ID As System.Nullable(Of Decimal)
	Private m_OldSku_TX As String
	Private m_OldName_TX As String
	Private m_OldQty_Sold_NR As System.Nullable(Of Decimal)
	Private m_OldUnit_Price_NR As System.Nullable(Of Decimal)
	Private m_OldTax_YN As String
	Private m_OldPercent_NR As System.Nullable(Of Decimal)
	Private m_OldScan_TX As String
	Private m_OldRef_Sale_Dtl_CD As String
	Private m_OldERRCRCT_YN As String
	Private m_OldCalc_Qty_Sold As System.Nullable(Of Decimal)
	Private m_OldSale_Dtl_DT As System.Nullable(Of DateTime)
	Private m_OldPOS_Sale_Dtl_ID As System.Nullable(Of Decimal)
	Private m_OldOld_Price_NR As System.Nullable(Of Decimal)
	Private m_OldParent_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)
	Private m_OldReturn_ID As System.Nullable(Of Decimal)
	Private m_OldPOS_Discountable_YN As String
	Private m_OldFood_Stamps_YN As String
	Private m_OldDept_ID As System.Nullable(Of Decimal)
	Private m_OldCategory_ID As System.Nullable(Of Decimal)
	Private m_OldSub_Category_ID As System.Nullable(Of Decimal)
	Private m_OldCost_NR As System.Nullable(Of Decimal)
	Private m_OldReg_Sell_Price_NR As System.Nullable(Of Decimal)
	Private m_OldPOS_Sale_NR As System.Nullable(Of Decimal)
	Private m_OldDol_Sold_NR As System.Nullable(Of Decimal)
	Private m_OldAccount_Tx As String
	Private m_OldCreat_BY As String
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldActiv_YN As String
	Private m_OldStore_ID As System.Nullable(Of Decimal)
	Private m_OldExt_Price_NR As System.Nullable(Of Decimal)
	Private m_OldRef_Price_CD As String
	Private m_OldTrans_DT As System.Nullable(Of DateTime)
	Private m_OldVoid_YN As String
	Private m_OldModifiers_TX As String
	Private m_OldRef_Cust_Group_ID As System.Nullable(Of Decimal)
	Private m_OldCust_ID As System.Nullable(Of Decimal)
	Private m_OldParent_POS_SALE_NR As System.Nullable(Of Decimal)


	''' <summary>
	''' When Sale_Dtl_ID has no value, boxing returns Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			' When Sale_Dtl_ID has a value, the returned box holds a plain Decimal rather than a
			' Nullable(Of Decimal).
			Return Me.Sale_Dtl_ID
		End Get
	End Property

#End Region

#Region "Dto Methods"

	''' <summary>
	''' Callers that need the dto's values without accepting them as baseline call the two-argument
	''' overload with False instead.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoSaleDtl)
		' This overload always accepts the loaded values as the new baseline.
		LoadDataFromDto(dto, True)
	End Sub


	''' <summary>
	''' Values are loaded inside StartDataLoad/EndDataLoad, so no notification is raised; then
	''' AcceptChanges makes them the baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoSaleDtl, ByVal Accept As Boolean)

		StartDataLoad()

		m_Dto = dto

		' dto must not be Nothing. This first read would throw, and EndDataLoad, AcceptChanges and
		' LoadDataInChildDtos below would not run.
		Me.DtoGUID = dto.DtoGUID
		' Taken from the dto like any data field, so a dto flagged as deleted produces a line
		' whose IsDeleted is True.
		Me.IsDeleted = dto.IsDeleted
		Me.Sale_Dtl_ID = dto.Sale_Dtl_ID
		Me.Sale_ID = dto.Sale_ID
		Me.Item_ID = dto.Item_ID
		Me.Sku_TX = dto.Sku_TX
		Me.Name_TX = dto.Name_TX
		Me.Qty_Sold_NR = dto.Qty_Sold_NR
		Me.Unit_Price_NR = dto.Unit_Price_NR
		Me.Tax_YN = dto.Tax_YN
		Me.Percent_NR = dto.Percent_NR
		Me.Scan_TX = dto.Scan_TX
		Me.Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
		Me.ERRCRCT_YN = dto.ERRCRCT_YN
		Me.Calc_Qty_Sold = dto.Calc_Qty_Sold
		Me.Sale_Dtl_DT = dto.Sale_Dtl_DT
		Me.POS_Sale_Dtl_ID = dto.POS_Sale_Dtl_ID
		Me.Old_Price_NR = dto.Old_Price_NR
		Me.Parent_POS_Sale_Dtl_ID = dto.Parent_POS_Sale_Dtl_ID
		Me.Return_ID = dto.Return_ID
		Me.POS_Discountable_YN = dto.POS_Discountable_YN
		Me.Food_Stamps_YN = dto.Food_Stamps_YN
		Me.Dept_ID = dto.Dept_ID
		Me.Category_ID = dto.Category_ID
		Me.Sub_Category_ID = dto.Sub_Category_ID
		Me.Cost_NR = dto.Cost_NR
		Me.Reg_Sell_Price_NR = dto.Reg_Sell_Price_NR
		Me.POS_Sale_NR = dto.POS_Sale_NR
		Me.Dol_Sold_NR = dto.Dol_Sold_NR
		Me.Account_Tx = dto.Account_Tx
		Me.Creat_BY = dto.Creat_BY
		Me.Creat_DT = dto.Creat_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Activ_YN = dto.Activ_YN
		Me.Store_ID = dto.Store_ID
		Me.Ext_Price_NR = dto.Ext_Price_NR
		Me.Ref_Price_CD = dto.Ref_Price_CD
		Me.Trans_DT = dto.Trans_DT
		Me.Void_YN = dto.Void_YN
		Me.Modifiers_TX = dto.Modifiers_TX
		Me.Ref_Cust_Group_ID = dto.Ref_Cust_Group_ID
		Me.Cust_ID = dto.Cust_ID
		Me.Parent_POS_SALE_NR = dto.Parent_POS_SALE_NR

		' Closes the load started above, before AcceptChanges runs, so the baseline is taken from
		' the fully loaded values.
		EndDataLoad()

		' With False the loaded values are left without an AcceptChanges call. Use this when the
		' caller handles the baseline itself.
		If Accept Then
			AcceptChanges()
		End If

		' Runs last, after any AcceptChanges, with m_Dto already set to the incoming dto.
		LoadDataInChildDtos()

	End Sub


	Public Function GetDto() As PosCommon.dtoSaleDtl

		' A new dto is built on every call; an earlier GetDto result is neither reused nor
		' updated.
		m_Dto = New PosCommon.dtoSaleDtl()

		m_Dto.DtoGUID = Me.DtoGUID
		' IsDeleted is sent with the dto whatever the inserted or changed state, so a deleted line
		' still carries the flag.
		m_Dto.IsDeleted = Me.IsDeleted

		' An inserted record is sent with IsInserted and without the HasChanges flag.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If

		' Copied in the same order LoadDataFromDto reads them. A new field must be added there,
		' here, in GetClone and in BeginEdit/CancelEdit to round-trip and be restored by
		' CancelEdit.
		m_Dto.Sale_Dtl_ID = Me.Sale_Dtl_ID
		m_Dto.Sale_ID = Me.Sale_ID
		m_Dto.Item_ID = Me.Item_ID
		m_Dto.Sku_TX = Me.Sku_TX
		m_Dto.Name_TX = Me.Name_TX
		m_Dto.Qty_Sold_NR = Me.Qty_Sold_NR
		m_Dto.Unit_Price_NR = Me.Unit_Price_NR
		m_Dto.Tax_YN = Me.Tax_YN
		m_Dto.Percent_NR = Me.Percent_NR
		m_Dto.Scan_TX = Me.Scan_TX
		m_Dto.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
		m_Dto.ERRCRCT_YN = Me.ERRCRCT_YN
		m_Dto.Calc_Qty_Sold = Me.Calc_Qty_Sold
		m_Dto.Sale_Dtl_DT = Me.Sale_Dtl_DT
		m_Dto.POS_Sale_Dtl_ID = Me.POS_Sale_Dtl_ID
		m_Dto.Old_Price_NR = Me.Old_Price_NR
		m_Dto.Parent_POS_Sale_Dtl_ID = Me.Parent_POS_Sale_Dtl_ID
		m_Dto.Return_ID = Me.Return_ID
		m_Dto.POS_Discountable_YN = Me.POS_Discountable_YN
		m_Dto.Food_Stamps_YN = Me.Food_Stamps_YN
		m_Dto.Dept_ID = Me.Dept_ID
		m_Dto.Category_ID = Me.Category_ID
		m_Dto.Sub_Category_ID = Me.Sub_Category_ID
		m_Dto.Cost_NR = Me.Cost_NR
		m_Dto.Reg_Sell_Price_NR = Me.Reg_Sell_Price_NR
		m_Dto.POS_Sale_NR = Me.POS_Sale_NR
		m_Dto.Dol_Sold_NR = Me.Dol_Sold_NR
		m_Dto.Account_Tx = Me.Account_Tx
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Store_ID = Me.Store_ID
		m_Dto.Ext_Price_NR = Me.Ext_Price_NR
		m_Dto.Ref_Price_CD = Me.Ref_Price_CD
		m_Dto.Trans_DT = Me.Trans_DT
		m_Dto.Void_YN = Me.Void_YN
		m_Dto.Modifiers_TX = Me.Modifiers_TX
		m_Dto.Ref_Cust_Group_ID = Me.Ref_Cust_Group_ID
		m_Dto.Cust_ID = Me.Cust_ID
		m_Dto.Parent_POS_SALE_NR = Me.Parent_POS_SALE_NR

		' Called only after every field is assigned, so m_Dto is complete when GetChildDtos runs.
		GetChildDtos()

		Return m_Dto

	End Function


	''' <summary>
	''' The clone gets its own DtoGUID. IsDeleted, ParentList and the edit snapshot are not
	''' copied.
	''' </summary>
	Public Function GetClone() As SaleDtl

		' The copy goes through the constructor and LoadNew. The assignments below then use the
		' normal setters, each of which notifies only when its value differs from the new object's
		' current value.
		Dim Clone As SaleDtl = New SaleDtl()

		' A fresh GUID keeps the copy distinct from the source wherever lines are matched by
		' DtoGUID.
		Clone.DtoGUID = Guid.NewGuid()
		' Sale_Dtl_ID and Sale_ID are both copied, so the copy reports the same PkId as the source
		' and refers to the same sale header value.
		Clone.Sale_Dtl_ID = Me.Sale_Dtl_ID
		Clone.Sale_ID = Me.Sale_ID
		Clone.Item_ID = Me.Item_ID
		Clone.Sku_TX = Me.Sku_TX
		Clone.Name_TX = Me.Name_TX
		Clone.Qty_Sold_NR = Me.Qty_Sold_NR
		Clone.Unit_Price_NR = Me.Unit_Price_NR
		Clone.Tax_YN = Me.Tax_YN
		Clone.Percent_NR = Me.Percent_NR
		Clone.Scan_TX = Me.Scan_TX
		Clone.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
		Clone.ERRCRCT_YN = Me.ERRCRCT_YN
		Clone.Calc_Qty_Sold = Me.Calc_Qty_Sold
		Clone.Sale_Dtl_DT = Me.Sale_Dtl_DT
		Clone.POS_Sale_Dtl_ID = Me.POS_Sale_Dtl_ID
		Clone.Old_Price_NR = Me.Old_Price_NR
		Clone.Parent_POS_Sale_Dtl_ID = Me.Parent_POS_Sale_Dtl_ID
		Clone.Return_ID = Me.Return_ID
		Clone.POS_Discountable_YN = Me.POS_Discountable_YN
		Clone.Food_Stamps_YN = Me.Food_Stamps_YN
		Clone.Dept_ID = Me.Dept_ID
		Clone.Category_ID = Me.Category_ID
		Clone.Sub_Category_ID = Me.Sub_Category_ID
		Clone.Cost_NR = Me.Cost_NR
		Clone.Reg_Sell_Price_NR = Me.Reg_Sell_Price_NR
		Clone.POS_Sale_NR = Me.POS_Sale_NR
		Clone.Dol_Sold_NR = Me.Dol_Sold_NR
		Clone.Account_Tx = Me.Account_Tx
		Clone.Creat_BY = Me.Creat_BY
		Clone.Creat_DT = Me.Creat_DT
		Clone.Mod_BY = Me.Mod_BY
		Clone.Mod_DT = Me.Mod_DT
		Clone.Activ_YN = Me.Activ_YN
		Clone.Store_ID = Me.Store_ID
		Clone.Ext_Price_NR = Me.Ext_Price_NR
		Clone.Ref_Price_CD = Me.Ref_Price_CD
		Clone.Trans_DT = Me.Trans_DT
		Clone.Void_YN = Me.Void_YN
		Clone.Modifiers_TX = Me.Modifiers_TX
		Clone.Ref_Cust_Group_ID = Me.Ref_Cust_Group_ID
		Clone.Cust_ID = Me.Cust_ID
		Clone.Parent_POS_SALE_NR = Me.Parent_POS_SALE_NR

		' Returned without being added to any list; the caller decides where it goes.
		Return Clone

	End Function


#End Region

End Class
