' Adds order-entry behaviour to an item row. OrderQty and Selected keep each other in step:
' ticking a row gives it a starting quantity, and a zero quantity unticks it. The case-based
' properties convert between single-unit and case figures by multiplying or dividing by
' Case_Qty_NR. When a needed value is missing or zero, they fall back to the raw figure.
' LoadDefaults opens a wide min/max date window.
Imports System.Math
Imports GalriVik

Partial Public Class V_ItemLocator
	Inherits BaseBizDataObject

#Region " Fields "

	Private m_Order_Min_Nr As Decimal?
	Private m_Order_Max_Nr As Decimal?

	Private m_MinMax_Start_Dt As Date?
	Private m_MinMax_End_Dt As Date?

	Public Overrides Sub LoadDefaults()
		MyBase.LoadDefaults()
		'set defaults for properties here
		'Generated codes; for example: m_ActivYn = "Y"
		m_MinMax_Start_Dt = "1/1/2000"  'dates don't come back as null, they come back as that silly year 1
		' Pairs with the start date so the default window covers every date from 2000 through
		' 2099.
		m_MinMax_End_Dt = "12/31/2099"
	End Sub

	Public Property OrderQty As Decimal
		Get
			Return m_OrderQty
		End Get
		Set(value As Decimal)
			' Selected flips only when the quantity crosses zero. For example, 0→5 selects the
			' row, 5→3 leaves it selected, and 3→0 unselects it.
			If value <> 0 AndAlso Not m_Selected Then
				m_Selected = True
				NotifyPropertyChangedNoValidateNoHasChangeNotify("Selected")
			ElseIf value = 0 AndAlso m_Selected Then
				m_Selected = False
				NotifyPropertyChangedNoValidateNoHasChangeNotify("Selected")
			End If
			m_OrderQty = value
			NotifyPropertyChangedNoValidateNoHasChangeNotify("OrderQty")
		End Set
	End Property

	Public ReadOnly Property ExtPrice As Decimal
		Get
			' Gives 0 when there is no quantity or no price. Otherwise, 3 × 1.335 = 4.005 rounds
			' away from zero to 4.01.
			Return If(OrderQty <> 0 AndAlso Amnt_NR IsNot Nothing, Round(OrderQty * Amnt_NR.Value, 2, MidpointRounding.AwayFromZero), 0)
		End Get
	End Property

	Public Property Selected As Boolean
		Get
			Return m_Selected
		End Get
		Set(value As Boolean)
			' With a zero quantity, selecting the row seeds one case's worth when the parent list
			' works in cases and PrimaryCaseOrder_Qty is positive; otherwise it seeds 1.
			' Unselecting sets the quantity to 0.
			If value AndAlso OrderQty = 0 Then
				If ParentList.UseCaseQty Then
					If PrimaryCaseOrder_Qty IsNot Nothing AndAlso PrimaryCaseOrder_Qty > 0 Then
						OrderQty = PrimaryCaseOrder_Qty
					Else
						OrderQty = 1
					End If

				Else
					OrderQty = 1
				End If

				NotifyPropertyChangedNoValidateNoHasChangeNotify("OrderQty")
			ElseIf Not value Then
				OrderQty = 0
				NotifyPropertyChangedNoValidateNoHasChangeNotify("OrderQty")
			End If
			m_Selected = value
		End Set
	End Property

	Public ReadOnly Property FutureOrRegularPrice As Decimal?
		Get
			Return If(FuturePrice.HasValue, FuturePrice, Reg_Price_NR)
		End Get
	End Property

	Public Property Case_Order_Qty As Decimal?
		Get
			' With PO_Each_Qty 24 and Case_Qty_NR 12 this gives 2 cases. If either is missing or
			' zero, it returns the single-unit quantity unchanged.
			Return If(Case_Qty_NR.HasValue AndAlso PO_Each_Qty.HasValue AndAlso PO_Each_Qty.Value <> 0 AndAlso Case_Qty_NR.Value <> 0, PO_Each_Qty / Case_Qty_NR, PO_Each_Qty)
		End Get
		Set(value As Decimal?)
			' A Nothing value makes this test fail, so Nothing is stored as is.
			If Case_Qty_NR.HasValue AndAlso value <> 0 AndAlso Case_Qty_NR.Value <> 0 Then
				PO_Each_Qty = value * Case_Qty_NR
			Else
				PO_Each_Qty = value
			End If

		End Set
	End Property

	Public Property Case_Cost_NR As Decimal?
		Get
			' Catalog_Cost_NR is a per-unit cost, so 0.50 × 12 gives a case cost of 6.00. The
			' setter divides it back.
			Return If(Case_Qty_NR.HasValue AndAlso Catalog_Cost_NR.HasValue, Catalog_Cost_NR * Case_Qty_NR, Catalog_Cost_NR)
		End Get
		Set(value As Decimal?)
			If Case_Qty_NR.HasValue AndAlso value <> 0 AndAlso Case_Qty_NR.Value <> 0 Then
				Catalog_Cost_NR = value / Case_Qty_NR
			Else
				Catalog_Cost_NR = value
			End If

		End Set
	End Property


	Public ReadOnly Property Case_Sale_ThisWeek_Nr As Decimal?
		Get
			' Shows weekly sales in cases, so 36 sold at case size 12 gives 3.
			Return If(Sale_ThisWeek_Nr IsNot Nothing AndAlso (Case_Qty_NR IsNot Nothing) AndAlso Sale_ThisWeek_Nr <> 0 AndAlso Case_Qty_NR <> 0, Sale_ThisWeek_Nr / Case_Qty_NR, Sale_ThisWeek_Nr)
		End Get
	End Property

	Public ReadOnly Property Case_Sale_LastWeek_Nr As Decimal?
		Get
			Return If(Sale_LastWeek_Nr IsNot Nothing AndAlso (Case_Qty_NR IsNot Nothing) AndAlso Sale_LastWeek_Nr <> 0 AndAlso Case_Qty_NR <> 0, Sale_LastWeek_Nr / Case_Qty_NR, Sale_LastWeek_Nr)
		End Get
	End Property

	Public Property LabelQty As Int32

	Public Property FuturePrice As Decimal?

	Public Property Sale_ThisWeek_Nr As Decimal?
	Public Property Sale_LastWeek_Nr As Decimal?
	Public Property Sale_2WeeksAgo_Nr As Decimal?
	Public Property Sale_LastMonth_Nr As Decimal?
	Public Property Sale_LastYearThisMonth_Nr As Decimal?

	Public Property Warehouse_Qty_Nr As Decimal?

	Public Property Catalog_Cost_NR As Decimal?

	''' <summary>
	''' A general-purpose number that can be used along sorted results.
	''' </summary>
	''' <returns></returns>
	Public Property OrderByNum As Decimal

	''' <summary>
	''' Tag usage tied to this item in an invoice. May or may not be tied to an actual Item_ID yet.
	''' </summary>
	''' <returns></returns>
	Public Property InvoiceTagIDs As List(Of String)
#End Region

End Class
