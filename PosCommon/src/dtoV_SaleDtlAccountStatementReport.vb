' Flattens three groups of values into one object, together with audit stamps and the four state
' members. The groups are a sale detail's item, quantity, price, cost and code fields; the
' sale-level invoice, total, void and transaction date fields; and a customer's name, address and
' phone fields. Every value lives in a private field behind a property that stores and returns it
' unchanged. No member combines, derives or cross-checks any of them.
Option Strict Off
Option Explicit On

''' <summary>
''' Serializable without custom code, so field-based formatters write out every private field, the
''' customer contact fields included.
''' </summary>
<Serializable()> Public Class dtoV_SaleDtlAccountStatementReport
	''' <summary>
	''' Sale_Dtl_ID and Sale_ID are independent nullable numbers; the class enforces no relation
	''' between them or to POS_Sale_Dtl_ID.
	''' </summary>
	Private m_Sale_Dtl_ID As decimal?
	Private m_Sale_ID As decimal?
	Private m_Item_ID As decimal?
	Private m_Sku_TX As String
	Private m_Name_TX As String
	''' <summary>
	''' Qty_Sold_NR and Calc_Qty_Sold are separate values; Calc_Qty_Sold is not computed from
	''' Qty_Sold_NR or from anything else here.
	''' </summary>
	Private m_Qty_Sold_NR As decimal?
	''' <summary>
	''' A caller multiplying Qty_Sold_NR 2 by Unit_Price_NR 4.50 gets 9.00, but gets Nothing if
	''' either is Nothing under VB's lifted operators. No member here does that multiplication or
	''' compares the result with Ext_Price_NR.
	''' </summary>
	Private m_Unit_Price_NR As decimal?
	''' <summary>
	''' The _YN members here are Strings, so any text or Nothing is accepted, and no fixed set of
	''' values is enforced.
	''' </summary>
	Private m_Tax_YN As String
	Private m_Percent_NR As decimal?
	Private m_Scan_TX As String
	Private m_Ref_Sale_Dtl_CD As String
	Private m_ERRCRCT_YN As String
	Private m_Calc_Qty_Sold As decimal?
	Private m_Sale_Dtl_DT As DateTime?
	''' <summary>
	''' POS_Sale_Dtl_ID and Parent_POS_Sale_Dtl_ID are plain numbers, not object references.
	''' Reaching the parent entry means looking it up by that number outside this class, and Nothing
	''' means none was assigned.
	''' </summary>
	Private m_POS_Sale_Dtl_ID As decimal?
	Private m_Old_Price_NR As decimal?
	Private m_Parent_POS_Sale_Dtl_ID As decimal?
	Private m_Return_ID As decimal?
	Private m_POS_Discountable_YN As String
	Private m_Food_Stamps_YN As String
	Private m_Dept_ID As decimal?
	Private m_Category_ID As decimal?
	Private m_Sub_Category_ID As decimal?
	Private m_Cost_NR As decimal?
	Private m_Reg_Sell_Price_NR As decimal?
	''' <summary>
	''' A String despite the _NR suffix, which the other numeric members carry as decimal?; it keeps
	''' leading zeros and any text, and compares as text.
	''' </summary>
	Private m_POS_Sale_NR As String
	''' <summary>
	''' Held beside Ext_Price_NR and Total_NR, with no formula linking them here.
	''' </summary>
	Private m_Dol_Sold_NR As decimal?
	Private m_Account_Tx As String
	Private m_Creat_BY As String
	Private m_Creat_DT As DateTime?
	Private m_Mod_BY As String
	Private m_Mod_DT As DateTime?
	Private m_Activ_YN As String
	Private m_Store_ID As decimal?
	Private m_Ext_Price_NR As decimal?
	Private m_Ref_Price_CD As String
	''' <summary>
	''' Trans_DT and Sale_Dtl_DT are separate dates, and either may be Nothing. A comparison with a
	''' Nothing date gives Nothing, which If treats as False.
	''' </summary>
	Private m_Trans_DT As DateTime?
	Private m_Void_YN As String
	Private m_InvoiceNo_TX As String
	''' <summary>
	''' Nullable; no code here ties the customer name, address and phone fields below to it, so
	''' changing Cust_ID leaves them as they were.
	''' </summary>
	Private m_Cust_ID As decimal?
	Private m_Total_NR As decimal?
	''' <summary>
	''' Stored text, not built from First_Name_TX, MI_TX and Last_Name_TX; for example, setting
	''' Last_Name_TX to a new value leaves FullName showing the old one.
	''' </summary>
	Private m_FullName As String
	Private m_First_Name_TX As String
	Private m_Last_Name_TX As String
	Private m_MI_TX As String
	Private m_Address_TX As String
	Private m_City_TX As String
	''' <summary>
	''' Lower-case name, but VB identifiers are case-insensitive, so VB code may write State_TX and
	''' still bind to this field's property.
	''' </summary>
	Private m_state_tx As String
	Private m_Zip_TX As String
	''' <summary>
	''' Likewise stored whole, not assembled from City_TX, state_tx and Zip_TX, so changing any of
	''' those three leaves it unchanged.
	''' </summary>
	Private m_CityStateZip As String
	''' <summary>
	''' Phone numbers are kept as text with no format or length check.
	''' </summary>
	Private m_Home_Phone As String
	Private m_Cell_Phone As String
	Private m_Fax_Phone As String
	''' <summary>
	''' Separate from m_Mod_DT; no code here copies Mod_DT into it or compares the two.
	''' </summary>
	Private m_OriginalMod_DT As DateTime?
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	''' <summary>
	''' Set only by callers; no other setter in the class raises it, so editing a property does not
	''' mark the object changed.
	''' </summary>
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property
	Public Property IsInserted() As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(ByVal value As Boolean)
			m_IsInserted = value
		End Set
	End Property
	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(ByVal value As Boolean)
			m_HasChanges = value
		End Set
	End Property
	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(ByVal value As Boolean)
			m_IsDeleted = value
		End Set
	End Property
	Public Property Sale_Dtl_ID() As decimal?
		Get
			Return m_Sale_Dtl_ID
		End Get
		Set(ByVal value As decimal?)
			m_Sale_Dtl_ID = value
		End Set
	End Property
	Public Property Sale_ID() As decimal?
		Get
			Return m_Sale_ID
		End Get
		Set(ByVal value As decimal?)
			m_Sale_ID = value
		End Set
	End Property
	Public Property Item_ID() As decimal?
		Get
			Return m_Item_ID
		End Get
		Set(ByVal value As decimal?)
			m_Item_ID = value
		End Set
	End Property
	Public Property Sku_TX() As String
		Get
			Return m_Sku_TX
		End Get
		Set(ByVal value As String)
			m_Sku_TX = value
		End Set
	End Property
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal value As String)
			m_Name_TX = value
		End Set
	End Property
	Public Property Qty_Sold_NR() As decimal?
		Get
			Return m_Qty_Sold_NR
		End Get
		Set(ByVal value As decimal?)
			m_Qty_Sold_NR = value
		End Set
	End Property
	Public Property Unit_Price_NR() As decimal?
		Get
			Return m_Unit_Price_NR
		End Get
		Set(ByVal value As decimal?)
			m_Unit_Price_NR = value
		End Set
	End Property
	Public Property Tax_YN() As String
		Get
			Return m_Tax_YN
		End Get
		Set(ByVal value As String)
			m_Tax_YN = value
		End Set
	End Property
	Public Property Percent_NR() As decimal?
		Get
			Return m_Percent_NR
		End Get
		Set(ByVal value As decimal?)
			m_Percent_NR = value
		End Set
	End Property
	Public Property Scan_TX() As String
		Get
			Return m_Scan_TX
		End Get
		Set(ByVal value As String)
			m_Scan_TX = value
		End Set
	End Property
	Public Property Ref_Sale_Dtl_CD() As String
		Get
			Return m_Ref_Sale_Dtl_CD
		End Get
		Set(ByVal value As String)
			m_Ref_Sale_Dtl_CD = value
		End Set
	End Property
	Public Property ERRCRCT_YN() As String
		Get
			Return m_ERRCRCT_YN
		End Get
		Set(ByVal value As String)
			m_ERRCRCT_YN = value
		End Set
	End Property
	Public Property Calc_Qty_Sold() As decimal?
		Get
			Return m_Calc_Qty_Sold
		End Get
		Set(ByVal value As decimal?)
			m_Calc_Qty_Sold = value
		End Set
	End Property
	Public Property Sale_Dtl_DT() As DateTime?
		Get
			Return m_Sale_Dtl_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Sale_Dtl_DT = value
		End Set
	End Property
	Public Property POS_Sale_Dtl_ID() As decimal?
		Get
			Return m_POS_Sale_Dtl_ID
		End Get
		Set(ByVal value As decimal?)
			m_POS_Sale_Dtl_ID = value
		End Set
	End Property
	Public Property Old_Price_NR() As decimal?
		Get
			Return m_Old_Price_NR
		End Get
		Set(ByVal value As decimal?)
			m_Old_Price_NR = value
		End Set
	End Property
	Public Property Parent_POS_Sale_Dtl_ID() As decimal?
		Get
			Return m_Parent_POS_Sale_Dtl_ID
		End Get
		Set(ByVal value As decimal?)
			m_Parent_POS_Sale_Dtl_ID = value
		End Set
	End Property
	Public Property Return_ID() As decimal?
		Get
			Return m_Return_ID
		End Get
		Set(ByVal value As decimal?)
			m_Return_ID = value
		End Set
	End Property
	Public Property POS_Discountable_YN() As String
		Get
			Return m_POS_Discountable_YN
		End Get
		Set(ByVal value As String)
			m_POS_Discountable_YN = value
		End Set
	End Property
	Public Property Food_Stamps_YN() As String
		Get
			Return m_Food_Stamps_YN
		End Get
		Set(ByVal value As String)
			m_Food_Stamps_YN = value
		End Set
	End Property
	Public Property Dept_ID() As decimal?
		Get
			Return m_Dept_ID
		End Get
		Set(ByVal value As decimal?)
			m_Dept_ID = value
		End Set
	End Property
	Public Property Category_ID() As decimal?
		Get
			Return m_Category_ID
		End Get
		Set(ByVal value As decimal?)
			m_Category_ID = value
		End Set
	End Property
	Public Property Sub_Category_ID() As decimal?
		Get
			Return m_Sub_Category_ID
		End Get
		Set(ByVal value As decimal?)
			m_Sub_Category_ID = value
		End Set
	End Property
	Public Property Cost_NR() As decimal?
		Get
			Return m_Cost_NR
		End Get
		Set(ByVal value As decimal?)
			m_Cost_NR = value
		End Set
	End Property
	Public Property Reg_Sell_Price_NR() As decimal?
		Get
			Return m_Reg_Sell_Price_NR
		End Get
		Set(ByVal value As decimal?)
			m_Reg_Sell_Price_NR = value
		End Set
	End Property
	Public Property POS_Sale_NR() As String
		Get
			Return m_POS_Sale_NR
		End Get
		Set(ByVal value As String)
			m_POS_Sale_NR = value
		End Set
	End Property
	Public Property Dol_Sold_NR() As decimal?
		Get
			Return m_Dol_Sold_NR
		End Get
		Set(ByVal value As decimal?)
			m_Dol_Sold_NR = value
		End Set
	End Property
	Public Property Account_Tx() As String
		Get
			Return m_Account_Tx
		End Get
		Set(ByVal value As String)
			m_Account_Tx = value
		End Set
	End Property
	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal value As String)
			m_Creat_BY = value
		End Set
	End Property
	Public Property Creat_DT() As DateTime?
		Get
			Return m_Creat_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Creat_DT = value
		End Set
	End Property
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)
			m_Mod_BY = value
		End Set
	End Property
	Public Property Mod_DT() As DateTime?
		Get
			Return m_Mod_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Mod_DT = value
		End Set
	End Property
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			m_Activ_YN = value
		End Set
	End Property
	Public Property Store_ID() As decimal?
		Get
			Return m_Store_ID
		End Get
		Set(ByVal value As decimal?)
			m_Store_ID = value
		End Set
	End Property
	''' <summary>
	''' Returns the stored figure; it is not recalculated when quantity or unit price change.
	''' </summary>
	Public Property Ext_Price_NR() As decimal?
		Get
			Return m_Ext_Price_NR
		End Get
		Set(ByVal value As decimal?)
			m_Ext_Price_NR = value
		End Set
	End Property
	Public Property Ref_Price_CD() As String
		Get
			Return m_Ref_Price_CD
		End Get
		Set(ByVal value As String)
			m_Ref_Price_CD = value
		End Set
	End Property
	Public Property Trans_DT() As DateTime?
		Get
			Return m_Trans_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Trans_DT = value
		End Set
	End Property
	''' <summary>
	''' Stored text only; no member here reads it, so any filtering on it happens in callers.
	''' </summary>
	Public Property Void_YN() As String
		Get
			Return m_Void_YN
		End Get
		Set(ByVal value As String)
			m_Void_YN = value
		End Set
	End Property
	Public Property InvoiceNo_TX() As String
		Get
			Return m_InvoiceNo_TX
		End Get
		Set(ByVal value As String)
			m_InvoiceNo_TX = value
		End Set
	End Property
	Public Property Cust_ID() As decimal?
		Get
			Return m_Cust_ID
		End Get
		Set(ByVal value As decimal?)
			m_Cust_ID = value
		End Set
	End Property
	''' <summary>
	''' Independent of the detail amounts; this class never sums Ext_Price_NR over entries, and such
	''' a sum need not match this value.
	''' </summary>
	Public Property Total_NR() As decimal?
		Get
			Return m_Total_NR
		End Get
		Set(ByVal value As decimal?)
			m_Total_NR = value
		End Set
	End Property
	Public Property FullName() As String
		Get
			Return m_FullName
		End Get
		Set(ByVal value As String)
			m_FullName = value
		End Set
	End Property
	Public Property First_Name_TX() As String
		Get
			Return m_First_Name_TX
		End Get
		Set(ByVal value As String)
			m_First_Name_TX = value
		End Set
	End Property
	Public Property Last_Name_TX() As String
		Get
			Return m_Last_Name_TX
		End Get
		Set(ByVal value As String)
			m_Last_Name_TX = value
		End Set
	End Property
	Public Property MI_TX() As String
		Get
			Return m_MI_TX
		End Get
		Set(ByVal value As String)
			m_MI_TX = value
		End Set
	End Property
	Public Property Address_TX() As String
		Get
			Return m_Address_TX
		End Get
		Set(ByVal value As String)
			m_Address_TX = value
		End Set
	End Property
	Public Property City_TX() As String
		Get
			Return m_City_TX
		End Get
		Set(ByVal value As String)
			m_City_TX = value
		End Set
	End Property
	Public Property state_tx() As String
		Get
			Return m_state_tx
		End Get
		Set(ByVal value As String)
			m_state_tx = value
		End Set
	End Property
	Public Property Zip_TX() As String
		Get
			Return m_Zip_TX
		End Get
		Set(ByVal value As String)
			m_Zip_TX = value
		End Set
	End Property
	Public Property CityStateZip() As String
		Get
			Return m_CityStateZip
		End Get
		Set(ByVal value As String)
			m_CityStateZip = value
		End Set
	End Property
	Public Property Home_Phone() As String
		Get
			Return m_Home_Phone
		End Get
		Set(ByVal value As String)
			m_Home_Phone = value
		End Set
	End Property
	Public Property Cell_Phone() As String
		Get
			Return m_Cell_Phone
		End Get
		Set(ByVal value As String)
			m_Cell_Phone = value
		End Set
	End Property
	Public Property Fax_Phone() As String
		Get
			Return m_Fax_Phone
		End Get
		Set(ByVal value As String)
			m_Fax_Phone = value
		End Set
	End Property
	''' <summary>
	''' Returns only what was stored; it is not refreshed when Mod_DT is set.
	''' </summary>
	Public Property OriginalMod_DT() As DateTime?
		Get
			Return m_OriginalMod_DT
		End Get
		Set(ByVal value As DateTime?)
			m_OriginalMod_DT = value
		End Set
	End Property
End Class
