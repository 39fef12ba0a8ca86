' Holds one sale-detail entry for discount analysis: store, item, category and department
' identifiers with their names, the quantity sold, unit and regular prices, and a discount percent
' and amount. It also carries discount type and promotion texts and the detail date. Each value
' sits in a private field behind a property that stores and returns it unchanged. Nothing here
' computes a discount or checks that the price and discount fields agree.
Option Strict Off
Option Explicit On

''' <summary>
''' Serializable without custom code, so field-based formatters carry all private fields, including
''' the four state members.
''' </summary>
<Serializable()> Public Class dtoV_SaleDiscountAnalysisReport
	Private m_Item_ID As decimal?
	Private m_Store_ID As decimal?
	Private m_Store_Name_TX As String
	''' <summary>
	''' A String code, unlike the decimal? IDs, and the same holds for Ref_Price_CD; both are stored
	''' as given with no check on their values.
	''' </summary>
	Private m_Ref_Sale_Dtl_CD As String
	Private m_Sale_Dtl_ID As decimal?
	Private m_UPC_TX As String
	Private m_Name_TX As String
	''' <summary>
	''' Decimal? allows fractional and negative quantities; nothing here limits the sign or scale.
	''' </summary>
	Private m_Qty_Sold_NR As decimal?
	Private m_Unit_Price_NR As decimal?
	Private m_Reg_Price_NR As decimal?
	''' <summary>
	''' Stored, not derived. With Reg_Price_NR 20 and Unit_Price_NR 15, a caller would compute 5 off
	''' and 25 percent, but this field and Discount_Amnt_NR keep whatever was assigned and may
	''' disagree with the prices.
	''' </summary>
	Private m_Discount_Percent_NR As decimal?
	Private m_Discount_Amnt_NR As decimal?
	Private m_Ref_Price_CD As String
	''' <summary>
	''' Nothing when unset; in VB a comparison against a Nothing date yields Nothing, which If
	''' treats as False, so a range test on it is never True.
	''' </summary>
	Private m_Sale_Dtl_DT As DateTime?
	Private m_Category_ID As decimal?
	Private m_Category_Name_TX As String
	Private m_Dept_ID As decimal?
	Private m_Dept_Name_TX As String
	''' <summary>
	''' Discount_Type_TX and Promo_Name_TX are free text with no fixed set of values here.
	''' </summary>
	Private m_Discount_Type_TX As String
	Private m_Promo_Name_TX As String
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	''' <summary>
	''' Left unchanged by every other setter; callers that track deletion set it themselves.
	''' </summary>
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
	Public Property Item_ID() As decimal?
		Get
			Return m_Item_ID
		End Get
		Set(ByVal value As decimal?)
			m_Item_ID = value
		End Set
	End Property
	''' <summary>
	''' Store_Name_TX is not refreshed when this changes; the class holds the two independently.
	''' </summary>
	Public Property Store_ID() As decimal?
		Get
			Return m_Store_ID
		End Get
		Set(ByVal value As decimal?)
			m_Store_ID = value
		End Set
	End Property
	Public Property Store_Name_TX() As String
		Get
			Return m_Store_Name_TX
		End Get
		Set(ByVal value As String)
			m_Store_Name_TX = value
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
	Public Property Sale_Dtl_ID() As decimal?
		Get
			Return m_Sale_Dtl_ID
		End Get
		Set(ByVal value As decimal?)
			m_Sale_Dtl_ID = value
		End Set
	End Property
	Public Property UPC_TX() As String
		Get
			Return m_UPC_TX
		End Get
		Set(ByVal value As String)
			m_UPC_TX = value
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
	Public Property Reg_Price_NR() As decimal?
		Get
			Return m_Reg_Price_NR
		End Get
		Set(ByVal value As decimal?)
			m_Reg_Price_NR = value
		End Set
	End Property
	Public Property Discount_Percent_NR() As decimal?
		Get
			Return m_Discount_Percent_NR
		End Get
		Set(ByVal value As decimal?)
			m_Discount_Percent_NR = value
		End Set
	End Property
	Public Property Discount_Amnt_NR() As decimal?
		Get
			Return m_Discount_Amnt_NR
		End Get
		Set(ByVal value As decimal?)
			m_Discount_Amnt_NR = value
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
	Public Property Sale_Dtl_DT() As DateTime?
		Get
			Return m_Sale_Dtl_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Sale_Dtl_DT = value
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
	Public Property Category_Name_TX() As String
		Get
			Return m_Category_Name_TX
		End Get
		Set(ByVal value As String)
			m_Category_Name_TX = value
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
	Public Property Dept_Name_TX() As String
		Get
			Return m_Dept_Name_TX
		End Get
		Set(ByVal value As String)
			m_Dept_Name_TX = value
		End Set
	End Property
	Public Property Discount_Type_TX() As String
		Get
			Return m_Discount_Type_TX
		End Get
		Set(ByVal value As String)
			m_Discount_Type_TX = value
		End Set
	End Property
	''' <summary>
	''' Last of the stored values; like the rest, it returns exactly what was last assigned, or
	''' Nothing if it was never set.
	''' </summary>
	Public Property Promo_Name_TX() As String
		Get
			Return m_Promo_Name_TX
		End Get
		Set(ByVal value As String)
			m_Promo_Name_TX = value
		End Set
	End Property
End Class
