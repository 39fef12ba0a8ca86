' Two business objects are defined here: the partial V_ItemLocator gains DTO export and cloning,
' and V_ItemMonthSale holds sales totals (quantity, cost total, total) for one item in a given
' month, year and store. Data enters a V_ItemMonthSale through the field-setting constructor or
' through LoadDataFromDto, which routes dto values through the notifying setters and then
' optionally calls AcceptChanges. Data leaves through GetDto, which fills a new dto and one change
' flag. Each value is held three ways: the current value, an edit snapshot that BeginEdit takes
' and CancelEdit restores, and an accepted copy that AcceptChanges sets and the Original
' properties expose.
Imports GalriVik
Imports PosCommon

Partial Public Class V_ItemLocator
	Inherits BaseBizDataObject


	''' <summary>
	''' Holds the dto most recently built by GetDto; each call replaces it with a new instance.
	''' </summary>
	Private m_Dto As dtoV_ItemLocator

	''' <summary>
	''' Builds a new dto from the current property values on every call, so changes made to an
	''' earlier returned dto do not carry back into this object.
	''' </summary>
	Overloads Function GetDto() As dtoV_ItemLocator

		m_Dto = New dtoV_ItemLocator
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' At most one flag is set: an inserted object reports IsInserted even if it also has
		' changes, and HasChanges is set only for objects that were not inserted.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If

		m_Dto.Item_ID = Item_ID
		m_Dto.Name_TX = Name_TX
		m_Dto.Desc_TX = Desc_TX
		m_Dto.Dept_ID = Dept_ID
		m_Dto.Category_ID = Category_ID
		m_Dto.Sub_Category_ID = Sub_Category_ID
		m_Dto.Style_TX = Style_TX
		m_Dto.Size_TX = Size_TX
		m_Dto.Ref_Unit_CD = Ref_Unit_CD
		m_Dto.Color_ID = Color_ID
		m_Dto.Mfg_ID = Mfg_ID
		m_Dto.Vendor_Name_TX = Vendor_Name_TX
		m_Dto.Ref_Item_CD = Ref_Item_CD
		m_Dto.Image_Url_TX = Image_Url_TX
		m_Dto.Tax_YN = Tax_YN
		m_Dto.Fract_YN = Fract_YN
		m_Dto.Prompt_For_Price_YN = Prompt_For_Price_YN
		m_Dto.POS_Discountable_YN = POS_Discountable_YN
		m_Dto.Variable_Weight_YN = Variable_Weight_YN
		m_Dto.Food_Stamps_YN = Food_Stamps_YN
		m_Dto.Parent_Item_ID = Parent_Item_ID
		m_Dto.Rain_Check_YN = Rain_Check_YN
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Activ_YN = Activ_YN
		m_Dto.UPC_TX = UPC_TX
		m_Dto.Color = Color
		m_Dto.ItemType = ItemType
		m_Dto.Dept = Dept
		m_Dto.Category = Category
		m_Dto.Sub_Category = Sub_Category
		m_Dto.Reg_Price_NR = Reg_Price_NR
		m_Dto.Amnt_NR = Amnt_NR
		m_Dto.Last_Price_Change_DT = Last_Price_Change_DT
		m_Dto.UPC = UPC
		m_Dto.AutoSku = AutoSku
		m_Dto.Vendor_ID = Vendor_ID
		m_Dto.Vendor_Part_No = Vendor_Part_No
		m_Dto.Min_Qty_Nr = Min_Qty_Nr
		m_Dto.Invoice_Qty = Invoice_Qty
		m_Dto.PrimaryCaseOrder_Qty = PrimaryCaseOrder_Qty
		m_Dto.Custom = Custom
		m_Dto.Unit_Name_TX = Unit_Name_TX
		m_Dto.Mfg_Type_Name_TX = Mfg_Type_Name_TX
		m_Dto.Mfg_Type_CD = Mfg_Type_CD
		m_Dto.Deposit_Item_ID = Deposit_Item_ID
		m_Dto.Tax1_ID = Tax1_ID
		m_Dto.Tax2_ID = Tax2_ID
		m_Dto.Tax3_ID = Tax3_ID
		m_Dto.Tax4_ID = Tax4_ID
		m_Dto.Tax5_ID = Tax5_ID
		m_Dto.Tax6_ID = Tax6_ID
		m_Dto.Ref_Custom_ID = Ref_Custom_ID
		m_Dto.Inventory_Qty_NR = Inventory_Qty_NR
		m_Dto.Discontinued_YN = Discontinued_YN
		m_Dto.TransmitToScale_YN = TransmitToScale_YN
		m_Dto.CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN
		m_Dto.SendSpecialPrices_YN = SendSpecialPrices_YN
		m_Dto.PLU_TX = PLU_TX
		m_Dto.Scale_Desc_TX = Scale_Desc_TX
		m_Dto.Override_Desc_YN = Override_Desc_YN
		m_Dto.Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR
		m_Dto.Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR
		m_Dto.Ingredients_TX = Ingredients_TX
		m_Dto.Ingredients_ID = Ingredients_ID
		m_Dto.Shelf_Life_TX = Shelf_Life_TX
		m_Dto.Product_Life_TX = Product_Life_TX
		m_Dto.Web_Item_YN = Web_Item_YN
		m_Dto.Web_Deactivate_YN = Web_Deactivate_YN
		m_Dto.Ref_Web_Category_ID = Ref_Web_Category_ID
		m_Dto.Web_Category_Num_TX = Web_Category_Num_TX
		m_Dto.WebCatName = WebCatName
		m_Dto.Web_Link_ID = Web_Link_ID
		m_Dto.Cost_NR = Cost_NR
		m_Dto.LastCount_DT = LastCount_DT
		m_Dto.Store_Ingredients_TX = Store_Ingredients_TX
		m_Dto.Last_Sale_DT = Last_Sale_DT
		m_Dto.Web_Inventory_Item_ID = Web_Inventory_Item_ID
		m_Dto.Website_Title_TX = Website_Title_TX
		m_Dto.Website_Handle_TX = Website_Handle_TX
		m_Dto.Shipping_Weight_NR = Shipping_Weight_NR
		m_Dto.Ref_Web_Template_ID = Ref_Web_Template_ID
		m_Dto.Ship_Length_NR = Ship_Length_NR
		m_Dto.Ship_Width_NR = Ship_Width_NR
		m_Dto.Ship_Height_NR = Ship_Height_NR
		m_Dto.SEO_Title_TX = SEO_Title_TX
		m_Dto.SEO_Desc_TX = SEO_Desc_TX
		m_Dto.Web_Desc_TX = Web_Desc_TX
		m_Dto.Web_Variant_Item_ID = Web_Variant_Item_ID
		m_Dto.Label_Format_TX = Label_Format_TX
		m_Dto.Label_Format2_TX = Label_Format2_TX
		m_Dto.Product_Group_TX = Product_Group_TX
		m_Dto.Case_Qty_NR = Case_Qty_NR
		m_Dto.Serialize_YN = Serialize_YN

		' Called only after m_Dto has been assigned and every field copied into it.
		GetChildDtos()

		Return m_Dto

	End Function

	''' <summary>
	''' Copies every data property into a new object but not IsDeleted or the inserted and changed
	''' state.
	''' </summary>
	Function GetClone() As V_ItemLocator

		Dim clone As New V_ItemLocator

		' The clone gets a fresh GUID instead of the source's DtoGUID, so a dto built from the
		' clone carries a different DtoGUID from one built from the original.
		clone.DtoGUID = System.Guid.NewGuid
		clone.Item_ID = Item_ID
		clone.Name_TX = Name_TX
		clone.Desc_TX = Desc_TX
		clone.Dept_ID = Dept_ID
		clone.Category_ID = Category_ID
		clone.Sub_Category_ID = Sub_Category_ID
		clone.Style_TX = Style_TX
		clone.Size_TX = Size_TX
		clone.Ref_Unit_CD = Ref_Unit_CD
		clone.Color_ID = Color_ID
		clone.Mfg_ID = Mfg_ID
		clone.Vendor_Name_TX = Vendor_Name_TX
		clone.Ref_Item_CD = Ref_Item_CD
		clone.Image_Url_TX = Image_Url_TX
		clone.Tax_YN = Tax_YN
		clone.Fract_YN = Fract_YN
		clone.Prompt_For_Price_YN = Prompt_For_Price_YN
		clone.POS_Discountable_YN = POS_Discountable_YN
		clone.Variable_Weight_YN = Variable_Weight_YN
		clone.Food_Stamps_YN = Food_Stamps_YN
		clone.Parent_Item_ID = Parent_Item_ID
		clone.Rain_Check_YN = Rain_Check_YN
		clone.Creat_BY = Creat_BY
		clone.Creat_DT = Creat_DT
		clone.Mod_BY = Mod_BY
		clone.Mod_DT = Mod_DT
		clone.Activ_YN = Activ_YN
		clone.UPC_TX = UPC_TX
		clone.Color = Color
		clone.ItemType = ItemType
		clone.Dept = Dept
		clone.Category = Category
		clone.Sub_Category = Sub_Category
		clone.Reg_Price_NR = Reg_Price_NR
		clone.Amnt_NR = Amnt_NR
		clone.Last_Price_Change_DT = Last_Price_Change_DT
		clone.UPC = UPC
		clone.AutoSku = AutoSku
		clone.Vendor_ID = Vendor_ID
		clone.Vendor_Part_No = Vendor_Part_No
		clone.Min_Qty_Nr = Min_Qty_Nr
		clone.Invoice_Qty = Invoice_Qty
		clone.PrimaryCaseOrder_Qty = PrimaryCaseOrder_Qty
		clone.Custom = Custom
		clone.Unit_Name_TX = Unit_Name_TX
		clone.Mfg_Type_Name_TX = Mfg_Type_Name_TX
		clone.Mfg_Type_CD = Mfg_Type_CD
		clone.Deposit_Item_ID = Deposit_Item_ID
		clone.Tax1_ID = Tax1_ID
		clone.Tax2_ID = Tax2_ID
		clone.Tax3_ID = Tax3_ID
		clone.Tax4_ID = Tax4_ID
		clone.Tax5_ID = Tax5_ID
		clone.Tax6_ID = Tax6_ID
		clone.Ref_Custom_ID = Ref_Custom_ID
		clone.Inventory_Qty_NR = Inventory_Qty_NR
		clone.Discontinued_YN = Discontinued_YN
		clone.TransmitToScale_YN = TransmitToScale_YN
		clone.CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN
		clone.SendSpecialPrices_YN = SendSpecialPrices_YN
		clone.PLU_TX = PLU_TX
		clone.Scale_Desc_TX = Scale_Desc_TX
		clone.Override_Desc_YN = Override_Desc_YN
		clone.Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR
		clone.Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR
		clone.Ingredients_TX = Ingredients_TX
		clone.Ingredients_ID = Ingredients_ID
		clone.Shelf_Life_TX = Shelf_Life_TX
		clone.Product_Life_TX = Product_Life_TX
		clone.Web_Item_YN = Web_Item_YN
		clone.Web_Deactivate_YN = Web_Deactivate_YN
		clone.Ref_Web_Category_ID = Ref_Web_Category_ID
		clone.Web_Category_Num_TX = Web_Category_Num_TX
		clone.WebCatName = WebCatName
		clone.Web_Link_ID = Web_Link_ID
		clone.Cost_NR = Cost_NR
		clone.LastCount_DT = LastCount_DT
		clone.Store_Ingredients_TX = Store_Ingredients_TX
		clone.Last_Sale_DT = Last_Sale_DT
		clone.Web_Inventory_Item_ID = Web_Inventory_Item_ID
		clone.Website_Title_TX = Website_Title_TX
		clone.Website_Handle_TX = Website_Handle_TX
		clone.Shipping_Weight_NR = Shipping_Weight_NR
		clone.Ref_Web_Template_ID = Ref_Web_Template_ID
		clone.Ship_Length_NR = Ship_Length_NR
		clone.Ship_Width_NR = Ship_Width_NR
		clone.Ship_Height_NR = Ship_Height_NR
		clone.SEO_Title_TX = SEO_Title_TX
		clone.SEO_Desc_TX = SEO_Desc_TX
		clone.Web_Desc_TX = Web_Desc_TX
		clone.Web_Variant_Item_ID = Web_Variant_Item_ID
		clone.Label_Format_TX = Label_Format_TX
		clone.Label_Format2_TX = Label_Format2_TX
		clone.Product_Group_TX = Product_Group_TX
		clone.Case_Qty_NR = Case_Qty_NR
		clone.Serialize_YN = Serialize_YN

		Return clone

	End Function

End Class

Public Class V_ItemMonthSale
	Inherits BaseBizDataObject

	''' <summary>
	''' Parameterless construction leaves setup to LoadNew; GetClone relies on this constructor
	''' before it fills the properties.
	''' </summary>
	Sub New()
		LoadNew()
	End Sub

	''' <summary>
	''' Assigns the backing fields directly, so no property-change notifications are raised and
	''' LoadNew is not called. The Original values stay Nothing until AcceptChanges runs.
	''' </summary>
	Sub New(ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nQty As System.Nullable(Of Decimal), ByVal nCostTotal As System.Nullable(Of Decimal), ByVal nTotal As System.Nullable(Of Decimal), ByVal nMonth As System.Nullable(Of Decimal), ByVal nYear As System.Nullable(Of Decimal), ByVal nStore_ID As System.Nullable(Of Decimal), ByVal nSale_DT As System.Nullable(Of Date))

		m_Item_ID = nItem_ID
		m_Qty = nQty
		m_CostTotal = nCostTotal
		m_Total = nTotal
		m_Month = nMonth
		m_Year = nYear
		m_Store_ID = nStore_ID
		m_Sale_DT = nSale_DT

	End Sub

	''' <summary>
	''' The owning collection; CancelEdit removes this object from it when the object is still new.
	''' </summary>
	Friend m_ParentList As V_ItemMonthSaleCollection
	Property ParentList() As V_ItemMonthSaleCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As V_ItemMonthSaleCollection)
			m_ParentList = Value
		End Set
	End Property


	'Be a functional part of the V_ItemMonthSaleCollection and implement the following:
	'* Be able to AcceptChanges
	'* Be able to BeginEdit
	'* Be able to CancelEdit
	Public Overrides Sub AcceptChanges()

		' Copies the current values into the accepted set before the base class records
		' acceptance, so the Original properties match what was just accepted.
		m_OrgItem_ID = m_Item_ID
		m_OrgQty = m_Qty
		m_OrgCostTotal = m_CostTotal
		m_OrgTotal = m_Total
		m_OrgMonth = m_Month
		m_OrgYear = m_Year
		m_OrgStore_ID = m_Store_ID
		m_OrgSale_DT = m_Sale_DT

		MyBase.AcceptChanges()

	End Sub

	Public Overrides Sub BeginEdit()

		' Only the first BeginEdit of an edit takes the snapshot; a repeated BeginEdit before
		' CancelEdit or another reset keeps the values from the first call. For example, Qty 5,
		' BeginEdit, Qty 7, BeginEdit, CancelEdit restores 5, not 7.
		If Not m_Editing Then

			m_OldItem_ID = m_Item_ID
			m_OldQty = m_Qty
			m_OldCostTotal = m_CostTotal
			m_OldTotal = m_Total
			m_OldMonth = m_Month
			m_OldYear = m_Year
			m_OldStore_ID = m_Store_ID
			m_OldSale_DT = m_Sale_DT
		End If

		m_Editing = True

	End Sub

	Public Overrides Sub CancelEdit()

		' Only restore values if BeginEdit was called previously
		If m_Editing Then
			' Restoring writes the backing fields, not the properties, so a cancel raises no
			' property-change notifications for the values it puts back.
			m_Item_ID = m_OldItem_ID
			m_Qty = m_OldQty
			m_CostTotal = m_OldCostTotal
			m_Total = m_OldTotal
			m_Month = m_OldMonth
			m_Year = m_OldYear
			m_Store_ID = m_OldStore_ID
			m_Sale_DT = m_OldSale_DT
		End If

		' If the new object has not been inserted into
		' the collection yet, then remove it
		If m_NewObject And m_ParentList IsNot Nothing Then
			m_ParentList.Remove(Me)
		End If

		' Clearing the flag lets the next BeginEdit take a new snapshot.
		m_Editing = False

	End Sub


	'Be a functional part of the V_ItemMonthSaleCollection and implement the following:
	'* Create a property PkId that returns your primary key
	'* Create a property MonthYear as a string in the format "MMM-yyyy"
	'* Create a property DtoGUID as a guid
	Public Property DtoGUID() As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal Value As System.Guid)
			m_DtoGUID = Value
		End Set
	End Property
	''' <summary>
	''' Carried into and out of dtos by LoadDataFromDto and GetDto; GetClone does not set it on the
	''' clone.
	''' </summary>
	Private m_DtoGUID As System.Guid

	Public Overloads ReadOnly Property MonthYear() As String
		Get
			' The date is built from the month and year numbers directly, so it does not depend on
			' the culture's date order. For example, Month 3 shows as "Mar-" plus the four-digit
			' year. The day is fixed at 1 because only the month and year are shown. A row with no
			' month or year shows an empty label.
			If Month Is Nothing OrElse Year Is Nothing Then Return String.Empty
			Return New Date(CInt(Year.Value), CInt(Month.Value), 1).ToString("MMM-yyyy")
		End Get
	End Property

	''' <summary>
	''' Gives the share of Total left after CostTotal. Example: Total 200, CostTotal 150 gives (200
	''' - 150) / 200 = 0.25.
	''' </summary>
	Public Overloads ReadOnly Property Margin() As Decimal
		Get
			' When CostTotal or Total is Nothing, when Total is 0, or when Total equals CostTotal,
			' the condition fails. The getter then falls through and returns the Decimal default,
			' 0. A null comparison inside the nullable condition counts as false, so no division
			' is attempted.
			If CostTotal IsNot Nothing AndAlso (Total - CostTotal) <> 0 AndAlso Total <> 0 Then
				Return (Total - CostTotal) / Total
			End If
		End Get
	End Property


	''' <summary>
	''' Every value property below follows the same pattern. The getter just returns the backing
	''' field, Nothing included. The setter writes the field and raises NotifyPropertyChanged only
	''' when the value actually changes.
	''' </summary>
	Public Overloads Property Item_ID() As System.Nullable(Of Decimal)
		Get
			If m_Item_ID Is Nothing Then
				Return Nothing
			Else
				Return m_Item_ID
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' The three branches cover null to value, value to null, and value to a different
			' value. Setting the same value, or Nothing over Nothing, writes nothing and raises no
			' notification. For example, assigning 12 when Item_ID is already 12 does nothing.
			If (Value IsNot Nothing) And (m_Item_ID Is Nothing) Then
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			ElseIf (m_Item_ID IsNot Nothing) And (Value Is Nothing) Then
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			ElseIf (Value IsNot Nothing) _
							AndAlso (m_Item_ID IsNot Nothing) _
							AndAlso (Not Value.Equals(m_Item_ID)) Then
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			End If

		End Set
	End Property

	''' <summary>
	''' Same change-only notification pattern as Item_ID.
	''' </summary>
	Public Overloads Property Qty() As System.Nullable(Of Decimal)
		Get
			If m_Qty Is Nothing Then
				Return Nothing
			Else
				Return m_Qty
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If (Value IsNot Nothing) And (m_Qty Is Nothing) Then
				m_Qty = Value
				NotifyPropertyChanged("Qty")
			ElseIf (m_Qty IsNot Nothing) And (Value Is Nothing) Then
				m_Qty = Value
				NotifyPropertyChanged("Qty")
			ElseIf (Value IsNot Nothing) _
							AndAlso (m_Qty IsNot Nothing) _
							AndAlso (Not Value.Equals(m_Qty)) Then
				m_Qty = Value
				NotifyPropertyChanged("Qty")
			End If

		End Set
	End Property

	''' <summary>
	''' Same change-only notification pattern; Margin reads this value.
	''' </summary>
	Public Overloads Property CostTotal() As System.Nullable(Of Decimal)
		Get
			If m_CostTotal Is Nothing Then
				Return Nothing
			Else
				Return m_CostTotal
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If (Value IsNot Nothing) And (m_CostTotal Is Nothing) Then
				m_CostTotal = Value
				NotifyPropertyChanged("CostTotal")
			ElseIf (m_CostTotal IsNot Nothing) And (Value Is Nothing) Then
				m_CostTotal = Value
				NotifyPropertyChanged("CostTotal")
			ElseIf (Value IsNot Nothing) _
							AndAlso (m_CostTotal IsNot Nothing) _
							AndAlso (Not Value.Equals(m_CostTotal)) Then
				m_CostTotal = Value
				NotifyPropertyChanged("CostTotal")
			End If

		End Set
	End Property

	''' <summary>
	''' Same change-only notification pattern; Margin divides by this value.
	''' </summary>
	Public Overloads Property Total() As System.Nullable(Of Decimal)
		Get
			If m_Total Is Nothing Then
				Return Nothing
			Else
				Return m_Total
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If (Value IsNot Nothing) And (m_Total Is Nothing) Then
				m_Total = Value
				NotifyPropertyChanged("Total")
			ElseIf (m_Total IsNot Nothing) And (Value Is Nothing) Then
				m_Total = Value
				NotifyPropertyChanged("Total")
			ElseIf (Value IsNot Nothing) _
							AndAlso (m_Total IsNot Nothing) _
							AndAlso (Not Value.Equals(m_Total)) Then
				m_Total = Value
				NotifyPropertyChanged("Total")
			End If

		End Set
	End Property

	''' <summary>
	''' Read by MonthYear as the month number, which is converted with CInt.
	''' </summary>
	Public Overloads Property Month() As System.Nullable(Of Decimal)
		Get
			If m_Month Is Nothing Then
				Return Nothing
			Else
				Return m_Month
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If (Value IsNot Nothing) And (m_Month Is Nothing) Then
				m_Month = Value
				NotifyPropertyChanged("Month")
			ElseIf (m_Month IsNot Nothing) And (Value Is Nothing) Then
				m_Month = Value
				NotifyPropertyChanged("Month")
			ElseIf (Value IsNot Nothing) _
							AndAlso (m_Month IsNot Nothing) _
							AndAlso (Not Value.Equals(m_Month)) Then
				m_Month = Value
				NotifyPropertyChanged("Month")
			End If

		End Set
	End Property

	''' <summary>
	''' Read by MonthYear as the year number, which is converted with CInt.
	''' </summary>
	Public Overloads Property Year() As System.Nullable(Of Decimal)
		Get
			If m_Year Is Nothing Then
				Return Nothing
			Else
				Return m_Year
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If (Value IsNot Nothing) And (m_Year Is Nothing) Then
				m_Year = Value
				NotifyPropertyChanged("Year")
			ElseIf (m_Year IsNot Nothing) And (Value Is Nothing) Then
				m_Year = Value
				NotifyPropertyChanged("Year")
			ElseIf (Value IsNot Nothing) _
							AndAlso (m_Year IsNot Nothing) _
							AndAlso (Not Value.Equals(m_Year)) Then
				m_Year = Value
				NotifyPropertyChanged("Year")
			End If

		End Set
	End Property

	Public Overloads Property Store_ID() As System.Nullable(Of Decimal)
		Get
			If m_Store_ID Is Nothing Then
				Return Nothing
			Else
				Return m_Store_ID
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If (Value IsNot Nothing) And (m_Store_ID Is Nothing) Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			ElseIf (m_Store_ID IsNot Nothing) And (Value Is Nothing) Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			ElseIf (Value IsNot Nothing) _
							AndAlso (m_Store_ID IsNot Nothing) _
							AndAlso (Not Value.Equals(m_Store_ID)) Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			End If

		End Set
	End Property

	''' <summary>
	''' Same change-only notification pattern, applied to a nullable Date.
	''' </summary>
	Public Overloads Property Sale_DT() As System.Nullable(Of Date)
		Get
			If m_Sale_DT Is Nothing Then
				Return Nothing
			Else
				Return m_Sale_DT
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Date))
			If (Value IsNot Nothing) And (m_Sale_DT Is Nothing) Then
				m_Sale_DT = Value
				NotifyPropertyChanged("Sale_DT")
			ElseIf (m_Sale_DT IsNot Nothing) And (Value Is Nothing) Then
				m_Sale_DT = Value
				NotifyPropertyChanged("Sale_DT")
			ElseIf (Value IsNot Nothing) _
							AndAlso (m_Sale_DT IsNot Nothing) _
							AndAlso (Not Value.Equals(m_Sale_DT)) Then
				m_Sale_DT = Value
				NotifyPropertyChanged("Sale_DT")
			End If

		End Set
	End Property

	''' <summary>
	''' Each value has an Old field, which is the BeginEdit snapshot used by CancelEdit, next to its
	''' current backing field.
	''' </summary>
	Private m_OldItem_ID As System.Nullable(Of Decimal)
	Private m_Item_ID As System.Nullable(Of Decimal)
	Private m_OldQty As System.Nullable(Of Decimal)
	Private m_Qty As System.Nullable(Of Decimal)
	Private m_OldCostTotal As System.Nullable(Of Decimal)
	Private m_CostTotal As System.Nullable(Of Decimal)
	Private m_OldTotal As System.Nullable(Of Decimal)
	Private m_Total As System.Nullable(Of Decimal)
	Private m_OldMonth As System.Nullable(Of Decimal)
	Private m_Month As System.Nullable(Of Decimal)
	Private m_OldYear As System.Nullable(Of Decimal)
	Private m_Year As System.Nullable(Of Decimal)
	Private m_OldStore_ID As System.Nullable(Of Decimal)
	Private m_Store_ID As System.Nullable(Of Decimal)
	Private m_OldSale_DT As System.Nullable(Of Date)
	Private m_Sale_DT As System.Nullable(Of Date)

	''' <summary>
	''' These read-only properties return the values captured at the last AcceptChanges. Until
	''' AcceptChanges runs they are Nothing.
	''' </summary>
	Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgItem_ID
		End Get
	End Property
	Public ReadOnly Property OriginalQty() As System.Nullable(Of Decimal)
		Get
			Return m_OrgQty
		End Get
	End Property
	Public ReadOnly Property OriginalCostTotal() As System.Nullable(Of Decimal)
		Get
			Return m_OrgCostTotal
		End Get
	End Property
	Public ReadOnly Property OriginalTotal() As System.Nullable(Of Decimal)
		Get
			Return m_OrgTotal
		End Get
	End Property
	Public ReadOnly Property OriginalMonth() As System.Nullable(Of Decimal)
		Get
			Return m_OrgMonth
		End Get
	End Property
	Public ReadOnly Property OriginalYear() As System.Nullable(Of Decimal)
		Get
			Return m_OrgYear
		End Get
	End Property
	Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgStore_ID
		End Get
	End Property
	Public ReadOnly Property OriginalSale_DT() As System.Nullable(Of Date)
		Get
			Return m_OrgSale_DT
		End Get
	End Property
	''' <summary>
	''' Written only by AcceptChanges, so they remain unchanged through edits and cancels.
	''' </summary>
	Private m_OrgItem_ID As System.Nullable(Of Decimal)
	Private m_OrgQty As System.Nullable(Of Decimal)
	Private m_OrgCostTotal As System.Nullable(Of Decimal)
	Private m_OrgTotal As System.Nullable(Of Decimal)
	Private m_OrgMonth As System.Nullable(Of Decimal)
	Private m_OrgYear As System.Nullable(Of Decimal)
	Private m_OrgStore_ID As System.Nullable(Of Decimal)
	Private m_OrgSale_DT As System.Nullable(Of Date)

	''' <summary>
	''' The key is Item_ID alone, so rows for the same item in different months, years or stores
	''' report the same PkId.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Me.Item_ID
		End Get
	End Property

	''' <summary>
	''' Set to the incoming dto by LoadDataFromDto and replaced with a new dto by GetDto.
	''' </summary>
	Private m_Dto As dtoV_ItemMonthSale

	''' <summary>
	''' Loads a dto and immediately accepts it, so the loaded values become the Original values.
	''' </summary>
	Overloads Sub LoadDataFromDto(ByVal dto As dtoV_ItemMonthSale)

		LoadDataFromDto(dto, True)

	End Sub

	''' <summary>
	''' Pass Accept as False to keep the loaded values as pending changes instead of accepting them.
	''' </summary>
	Overloads Sub LoadDataFromDto(ByVal dto As dtoV_ItemMonthSale, ByVal Accept As Boolean)

		' The property setters run between StartDataLoad and EndDataLoad, so they still raise
		' their change notifications inside that window.
		StartDataLoad()

		m_Dto = dto

		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted

		Item_ID = dto.Item_ID
		Qty = dto.Qty
		CostTotal = dto.CostTotal
		Total = dto.Total
		Month = dto.Month
		Year = dto.Year
		Store_ID = dto.Store_ID
		Sale_DT = dto.Sale_DT

		EndDataLoad()

		' Accepting after EndDataLoad copies the freshly loaded values into the Original set.
		If Accept Then
			AcceptChanges()
		End If

		' Runs last, after the values are loaded and, if requested, accepted.
		LoadDataInChildDtos()

	End Sub

	''' <summary>
	''' Builds a new dto from the current values each time, using the same flag rule as
	''' V_ItemLocator.GetDto. IsInserted takes priority over HasChanges, and only one of them is
	''' set.
	''' </summary>
	Overloads Function GetDto() As dtoV_ItemMonthSale

		m_Dto = New dtoV_ItemMonthSale
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If

		m_Dto.Item_ID = Item_ID
		m_Dto.Qty = Qty
		m_Dto.CostTotal = CostTotal
		m_Dto.Total = Total
		m_Dto.Month = Month
		m_Dto.Year = Year
		m_Dto.Store_ID = Store_ID
		m_Dto.Sale_DT = Sale_DT

		GetChildDtos()

		Return m_Dto

	End Function

	''' <summary>
	''' The copy goes through the notifying setters on the new object. DtoGUID, the deleted state
	''' and the accepted Original values are not copied.
	''' </summary>
	Function GetClone() As V_ItemMonthSale

		Dim clone As New V_ItemMonthSale

		clone.Item_ID = Item_ID
		clone.Qty = Qty
		clone.CostTotal = CostTotal
		clone.Total = Total
		clone.Month = Month
		clone.Year = Year
		clone.Store_ID = Store_ID
		clone.Sale_DT = Sale_DT

		Return clone

	End Function

End Class
