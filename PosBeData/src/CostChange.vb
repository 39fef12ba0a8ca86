' Holds one item's cost-change record as a business data object, with its values kept in three
' parallel field sets: current fields, fields with an Old prefix, and fields with an Org prefix.
' On top of these fields it computes read-only figures for the grid or caller: total cost before
' and after a change, the dollar and fractional cost difference, per-unit cost of a case, and the
' current margin. The Updatable* properties give one editable value for cost and price, taken from
' the New* value or else the current one. LoadDefaults must run before m_CustomerGroupPrices is
' used, because until then that field is Nothing.
Imports System.ComponentModel
Imports Renci.SshNet
Imports PosCommon

Partial Public Class CostChange
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Map from an integer key to a price; LoadDefaults creates it, so it stays Nothing on an
    ''' instance where LoadDefaults has not run.
    ''' </summary>
    Private m_CustomerGroupPrices As Dictionary(Of Integer, Decimal)

    ''' <summary>
    ''' Replaces any existing dictionary with a new empty one, so calling it again throws away
    ''' entries added earlier.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        m_CustomerGroupPrices = New Dictionary(Of Integer, Decimal)()
    End Sub

	''' <summary>
	''' Runs the base validation for the property first, and only then sets the inherited
	''' m_RequiredFieldsInitiallized flag; so on the very first call the base code still sees the
	''' flag as False, and after that it stays True.
	''' </summary>
	Protected Overrides Sub Validate(ByVal prop As String)
		MyBase.Validate(prop)
		If Not (Me.m_RequiredFieldsInitiallized) Then
			Me.m_RequiredFieldsInitiallized = True
		End If
	End Sub

	Private _Selected As Boolean
	''' <summary>
	''' Selection flag kept in a plain backing field; the setter does no validation and calls
	''' nothing else.
	''' </summary>
	Public Property Selected() As Boolean
		Get
			Return _Selected
		End Get
		Set(ByVal value As Boolean)
			_Selected = value
		End Set
	End Property
    Private _Vendor_Case_Cost_NR As Decimal
    ''' <summary>
    ''' Non-nullable, so it reads 0 until set rather than Nothing, and it has no Old or Org copy
    ''' among the fields below.
    ''' </summary>
    Public Property Vendor_Case_Cost_NR() As Decimal
        Get
            Return _Vendor_Case_Cost_NR
        End Get
        Set(ByVal value As Decimal)
            _Vendor_Case_Cost_NR = value
        End Set
    End Property
    Private m_DtoGUID As Guid
    Private m_Dto As dtoCostChange
    ''' <summary>
    ''' Current values of the record; the properties below read them through same-named properties
    ''' such as Cost, NewCost, Amnt_NR and Case_Qty_NR.
    ''' </summary>
    Private m_Item_ID As System.Nullable(Of System.Decimal)
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Color_ID As System.Nullable(Of System.Decimal)
    Private m_Mfg_ID As System.Nullable(Of System.Decimal)
    Private m_Ref_Item_CD As String
    Private m_Image_Url_TX As String
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Activ_YN As String
    Private m_UPC_TX As String
    Private m_Color As String
    Private m_ItemType As String
    Private m_Start_Time_DT As System.Nullable(Of System.DateTime)
    Private m_NewPrice As System.Nullable(Of System.Decimal)
    Private m_PriceStore As System.Nullable(Of System.Decimal)
    Private m_Custom As String
    Private m_Ref_Custom_ID As System.Nullable(Of System.Decimal)
    Private m_Ref_Unit_CD As System.Nullable(Of System.Decimal)
    Private m_Unit_Name_TX As String
    Private m_Deposit_Item_ID As System.Nullable(Of System.Decimal)
    Private m_Tax1_ID As System.Nullable(Of System.Decimal)
    Private m_Tax2_ID As System.Nullable(Of System.Decimal)
    Private m_Tax3_ID As System.Nullable(Of System.Decimal)
    Private m_Tax4_ID As System.Nullable(Of System.Decimal)
    Private m_Tax5_ID As System.Nullable(Of System.Decimal)
    Private m_Tax6_ID As System.Nullable(Of System.Decimal)
    Private m_VendorPartNo As String
    Private m_Vendor_ID As System.Nullable(Of System.Decimal)
    Private m_Min_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_Order_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_Cost_Start_Time_DT As System.Nullable(Of System.DateTime)
    Private m_Cost As System.Nullable(Of System.Decimal)
    Private m_NewCost As System.Nullable(Of System.Decimal)
    Private m_Part_ID As System.Nullable(Of System.Decimal)
    Private m_Order_YN As String
    Private m_Order_Item_ID As System.Nullable(Of System.Decimal)
    Private m_Category_ID As System.Nullable(Of System.Decimal)
    Private m_Sub_Category_ID As System.Nullable(Of System.Decimal)
    Private m_Dept_ID As System.Nullable(Of System.Decimal)
    Private m_Mfg_Type_CD As System.Nullable(Of System.Decimal)
    Private m_Discontinued_YN As String
    Private m_TransmitToScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    Private m_PLU_TX As String
    Private m_Override_Desc_YN As String
    Private m_Scale_Desc_TX As String
    Private m_Wrapped_Tare_Wght_NR As System.Nullable(Of System.Decimal)
    Private m_Unwrapped_Tare_Wght_NR As System.Nullable(Of System.Decimal)
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As System.Nullable(Of System.Decimal)
    Private m_Shelf_Life_TX As String
    Private m_Dept_Num_ID As System.Nullable(Of System.Decimal)
    Private m_Product_Life_TX As String
    Private m_Target_Margin_NR As System.Nullable(Of System.Decimal)
    Private m_Extra_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_Freight_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_Reg_Price_NR As System.Nullable(Of System.Decimal)
    Private m_Amnt_NR As System.Nullable(Of System.Decimal)
    Private m_Average_Margin_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_Catalog_Margin_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_Inventory_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_Cost_Discount_NR As System.Nullable(Of System.Decimal)
    Private m_Sugg_Price_NR As System.Nullable(Of System.Decimal)
    Private m_Sugg_Margin_NR As System.Nullable(Of System.Decimal)
    Private m_Update_Base_Case_Costs_YN As String
    Private m_Auto_Update_Cost_YN As String
    Private m_Base_Item_ID As System.Nullable(Of System.Decimal)
    Private m_Base_Item_No As String
    Private m_Base_Price_Nr As System.Nullable(Of System.Decimal)
    Private m_Base_Item_Name_TX As String
    Private m_Base_Target_Margin_NR As System.Nullable(Of System.Decimal)
    Private m_NewBasePrice As System.Nullable(Of System.Decimal)
    Private m_Case_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_Store_ID As System.Nullable(Of System.Decimal)
    Private m_Last_Price_Change_DT As System.Nullable(Of System.DateTime)
    Private m_Min_Max_ID As System.Nullable(Of System.Decimal)
    Private m_Warehouse_ID As System.Nullable(Of System.Decimal)
    Private m_Order_Min_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_Order_Max_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_Primary_Item_Location_ID As System.Nullable(Of System.Decimal)
    Private m_Primary_Item_Location_Name_Tx As String
    Private m_Secondary_Item_Location_ID As System.Nullable(Of System.Decimal)
    Private m_Secondary_Item_Location_Name_TX As String
    Private m_Parent_Item_ID As System.Nullable(Of System.Decimal)
    ''' <summary>
    ''' Second copy of the value fields under an Old prefix, declared in the same order as the
    ''' current set above.
    ''' </summary>
    Private m_OldItem_ID As System.Nullable(Of System.Decimal)
    Private m_OldName_TX As String
    Private m_OldDesc_TX As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldColor_ID As System.Nullable(Of System.Decimal)
    Private m_OldMfg_ID As System.Nullable(Of System.Decimal)
    Private m_OldRef_Item_CD As String
    Private m_OldImage_Url_TX As String
    Private m_OldTax_YN As String
    Private m_OldFract_YN As String
    Private m_OldPrompt_For_Price_YN As String
    Private m_OldPOS_Discountable_YN As String
    Private m_OldVariable_Weight_YN As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldRain_Check_YN As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As System.Nullable(Of System.DateTime)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As System.Nullable(Of System.DateTime)
    Private m_OldActiv_YN As String
    Private m_OldUPC_TX As String
    Private m_OldColor As String
    Private m_OldItemType As String
    Private m_OldStart_Time_DT As System.Nullable(Of System.DateTime)
    Private m_OldNewPrice As System.Nullable(Of System.Decimal)
    Private m_OldPriceStore As System.Nullable(Of System.Decimal)
    Private m_OldCustom As String
    Private m_OldRef_Custom_ID As System.Nullable(Of System.Decimal)
    Private m_OldRef_Unit_CD As System.Nullable(Of System.Decimal)
    Private m_OldUnit_Name_TX As String
    Private m_OldDeposit_Item_ID As System.Nullable(Of System.Decimal)
    Private m_OldTax1_ID As System.Nullable(Of System.Decimal)
    Private m_OldTax2_ID As System.Nullable(Of System.Decimal)
    Private m_OldTax3_ID As System.Nullable(Of System.Decimal)
    Private m_OldTax4_ID As System.Nullable(Of System.Decimal)
    Private m_OldTax5_ID As System.Nullable(Of System.Decimal)
    Private m_OldTax6_ID As System.Nullable(Of System.Decimal)
    Private m_OldVendorPartNo As String
    Private m_OldVendor_ID As System.Nullable(Of System.Decimal)
    Private m_OldMin_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_OldOrder_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_OldCost_Start_Time_DT As System.Nullable(Of System.DateTime)
    Private m_OldCost As System.Nullable(Of System.Decimal)
    Private m_OldNewCost As System.Nullable(Of System.Decimal)
    Private m_OldPart_ID As System.Nullable(Of System.Decimal)
    Private m_OldOrder_YN As String
    Private m_OldOrder_Item_ID As System.Nullable(Of System.Decimal)
    Private m_OldCategory_ID As System.Nullable(Of System.Decimal)
    Private m_OldSub_Category_ID As System.Nullable(Of System.Decimal)
    Private m_OldDept_ID As System.Nullable(Of System.Decimal)
    Private m_OldMfg_Type_CD As System.Nullable(Of System.Decimal)
    Private m_OldDiscontinued_YN As String
    Private m_OldTransmitToScale_YN As String
    Private m_OldCalculateQtyFromPrice_YN As String
    Private m_OldSendSpecialPrices_YN As String
    Private m_OldPLU_TX As String
    Private m_OldOverride_Desc_YN As String
    Private m_OldScale_Desc_TX As String
    Private m_OldWrapped_Tare_Wght_NR As System.Nullable(Of System.Decimal)
    Private m_OldUnwrapped_Tare_Wght_NR As System.Nullable(Of System.Decimal)
    Private m_OldIngredients_TX As String
    Private m_OldIngredients_ID As System.Nullable(Of System.Decimal)
    Private m_OldShelf_Life_TX As String
    Private m_OldDept_Num_ID As System.Nullable(Of System.Decimal)
    Private m_OldProduct_Life_TX As String
    Private m_OldTarget_Margin_NR As System.Nullable(Of System.Decimal)
    Private m_OldExtra_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_OldFreight_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_OldReg_Price_NR As System.Nullable(Of System.Decimal)
    Private m_OldAmnt_NR As System.Nullable(Of System.Decimal)
    Private m_OldAverage_Margin_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_OldCatalog_Margin_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_OldInventory_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_OldCost_Discount_NR As System.Nullable(Of System.Decimal)
    Private m_OldSugg_Price_NR As System.Nullable(Of System.Decimal)
    Private m_OldSugg_Margin_NR As System.Nullable(Of System.Decimal)
    Private m_OldUpdate_Base_Case_Costs_YN As String
    Private m_OldAuto_Update_Cost_YN As String
    Private m_OldBase_Item_ID As System.Nullable(Of System.Decimal)
    Private m_OldBase_Item_No As String
    Private m_OldBase_Price_Nr As System.Nullable(Of System.Decimal)
    Private m_OldBase_Item_Name_TX As String
    Private m_OldBase_Target_Margin_NR As System.Nullable(Of System.Decimal)
    Private m_OldNewBasePrice As System.Nullable(Of System.Decimal)
    Private m_OldCase_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_OldStore_ID As System.Nullable(Of System.Decimal)
    Private m_OldLast_Price_Change_DT As System.Nullable(Of System.DateTime)
    Private m_OldMin_Max_ID As System.Nullable(Of System.Decimal)
    Private m_OldWarehouse_ID As System.Nullable(Of System.Decimal)
    Private m_OldOrder_Min_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_OldOrder_Max_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_OldPrimary_Item_Location_ID As System.Nullable(Of System.Decimal)
    Private m_OldPrimary_Item_Location_Name_Tx As String
    Private m_OldSecondary_Item_Location_ID As System.Nullable(Of System.Decimal)
    Private m_OldSecondary_Item_Location_Name_TX As String
    Private m_OldParent_Item_ID As System.Nullable(Of System.Decimal)
    ''' <summary>
    ''' Third copy of the value fields under an Org prefix, again in the same order as the current
    ''' set.
    ''' </summary>
    Private m_OrgItem_ID As System.Nullable(Of System.Decimal)
    Private m_OrgName_TX As String
    Private m_OrgDesc_TX As String
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgColor_ID As System.Nullable(Of System.Decimal)
    Private m_OrgMfg_ID As System.Nullable(Of System.Decimal)
    Private m_OrgRef_Item_CD As String
    Private m_OrgImage_Url_TX As String
    Private m_OrgTax_YN As String
    Private m_OrgFract_YN As String
    Private m_OrgPrompt_For_Price_YN As String
    Private m_OrgPOS_Discountable_YN As String
    Private m_OrgVariable_Weight_YN As String
    Private m_OrgFood_Stamps_YN As String
    Private m_OrgRain_Check_YN As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As System.Nullable(Of System.DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As System.Nullable(Of System.DateTime)
    Private m_OrgActiv_YN As String
    Private m_OrgUPC_TX As String
    Private m_OrgColor As String
    Private m_OrgItemType As String
    Private m_OrgStart_Time_DT As System.Nullable(Of System.DateTime)
    Private m_OrgNewPrice As System.Nullable(Of System.Decimal)
    Private m_OrgPriceStore As System.Nullable(Of System.Decimal)
    Private m_OrgCustom As String
    Private m_OrgRef_Custom_ID As System.Nullable(Of System.Decimal)
    Private m_OrgRef_Unit_CD As System.Nullable(Of System.Decimal)
    Private m_OrgUnit_Name_TX As String
    Private m_OrgDeposit_Item_ID As System.Nullable(Of System.Decimal)
    Private m_OrgTax1_ID As System.Nullable(Of System.Decimal)
    Private m_OrgTax2_ID As System.Nullable(Of System.Decimal)
    Private m_OrgTax3_ID As System.Nullable(Of System.Decimal)
    Private m_OrgTax4_ID As System.Nullable(Of System.Decimal)
    Private m_OrgTax5_ID As System.Nullable(Of System.Decimal)
    Private m_OrgTax6_ID As System.Nullable(Of System.Decimal)
    Private m_OrgVendorPartNo As String
    Private m_OrgVendor_ID As System.Nullable(Of System.Decimal)
    Private m_OrgMin_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_OrgOrder_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_OrgCost_Start_Time_DT As System.Nullable(Of System.DateTime)
    Private m_OrgCost As System.Nullable(Of System.Decimal)
    Private m_OrgNewCost As System.Nullable(Of System.Decimal)
    Private m_OrgPart_ID As System.Nullable(Of System.Decimal)
    Private m_OrgOrder_YN As String
    Private m_OrgOrder_Item_ID As System.Nullable(Of System.Decimal)
    Private m_OrgCategory_ID As System.Nullable(Of System.Decimal)
    Private m_OrgSub_Category_ID As System.Nullable(Of System.Decimal)
    Private m_OrgDept_ID As System.Nullable(Of System.Decimal)
    Private m_OrgMfg_Type_CD As System.Nullable(Of System.Decimal)
    Private m_OrgDiscontinued_YN As String
    Private m_OrgTransmitToScale_YN As String
    Private m_OrgCalculateQtyFromPrice_YN As String
    Private m_OrgSendSpecialPrices_YN As String
    Private m_OrgPLU_TX As String
    Private m_OrgOverride_Desc_YN As String
    Private m_OrgScale_Desc_TX As String
    Private m_OrgWrapped_Tare_Wght_NR As System.Nullable(Of System.Decimal)
    Private m_OrgUnwrapped_Tare_Wght_NR As System.Nullable(Of System.Decimal)
    Private m_OrgIngredients_TX As String
    Private m_OrgIngredients_ID As System.Nullable(Of System.Decimal)
    Private m_OrgShelf_Life_TX As String
    Private m_OrgDept_Num_ID As System.Nullable(Of System.Decimal)
    Private m_OrgProduct_Life_TX As String
    Private m_OrgTarget_Margin_NR As System.Nullable(Of System.Decimal)
    Private m_OrgExtra_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_OrgFreight_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_OrgReg_Price_NR As System.Nullable(Of System.Decimal)
    Private m_OrgAmnt_NR As System.Nullable(Of System.Decimal)
    Private m_OrgAverage_Margin_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_OrgCatalog_Margin_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_OrgInventory_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_OrgCost_Discount_NR As System.Nullable(Of System.Decimal)
    Private m_OrgSugg_Price_NR As System.Nullable(Of System.Decimal)
    Private m_OrgSugg_Margin_NR As System.Nullable(Of System.Decimal)
    Private m_OrgUpdate_Base_Case_Costs_YN As String
    Private m_OrgAuto_Update_Cost_YN As String
    Private m_OrgBase_Item_ID As System.Nullable(Of System.Decimal)
    Private m_OrgBase_Item_No As String
    Private m_OrgBase_Price_Nr As System.Nullable(Of System.Decimal)
    Private m_OrgBase_Item_Name_TX As String
    Private m_OrgBase_Target_Margin_NR As System.Nullable(Of System.Decimal)
    Private m_OrgNewBasePrice As System.Nullable(Of System.Decimal)
    Private m_OrgCase_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_OrgStore_ID As System.Nullable(Of System.Decimal)
    Private m_OrgLast_Price_Change_DT As System.Nullable(Of System.DateTime)
    Private m_OrgMin_Max_ID As System.Nullable(Of System.Decimal)
    Private m_OrgWarehouse_ID As System.Nullable(Of System.Decimal)
    Private m_OrgOrder_Min_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_OrgOrder_Max_Qty_NR As System.Nullable(Of System.Decimal)
    Private m_OrgPrimary_Item_Location_ID As System.Nullable(Of System.Decimal)
    Private m_OrgPrimary_Item_Location_Name_Tx As String
    Private m_OrgSecondary_Item_Location_ID As System.Nullable(Of System.Decimal)
    Private m_OrgSecondary_Item_Location_Name_TX As String
    Private m_OrgParent_Item_ID As System.Nullable(Of System.Decimal)
    ''' <summary>
    ''' Friend, so code elsewhere in this assembly can set or read the collection this instance
    ''' belongs to.
    ''' </summary>
    Friend m_ParentList As CostChangeCollection

    ''' <summary>
    ''' Cost after discount plus extra and freight costs. Cost_Discount_NR is used as a fraction of
    ''' Cost: Cost 10, discount 0.1, extra 0.5, freight 1 gives 10 - 1 + 0.5 + 1 = 10.5. The extra
    ''' and freight amounts are added even when Cost is Nothing, so with no Cost the example gives
    ''' 1.5.
    ''' </summary>
    Public ReadOnly Property TotalCost() As Decimal
        Get
            ' New Decimal starts at 0, which is what is returned when none of the parts have
            ' values.
            Dim l_Result As New Decimal
            If Me.Cost.HasValue Then
                If Me.Cost_Discount_NR.HasValue Then
                    ' Arithmetic on the nullable properties gives a Nullable(Of Decimal); CDec
                    ' turns it back into a plain Decimal for l_Result.
                    l_Result = CDec(Me.Cost - Me.Cost * Me.Cost_Discount_NR)
                Else
                    l_Result = Me.Cost
                End If
            End If
            If Me.Extra_Cost_NR.HasValue Then
                l_Result += Me.Extra_Cost_NR
            End If
            If Me.Freight_Cost_NR.HasValue Then
                l_Result += Me.Freight_Cost_NR
            End If
            Return l_Result
        End Get
    End Property
    ''' <summary>
    ''' Same formula as TotalCost but built from NewCost, with the same Cost_Discount_NR. Each step
    ''' here depends on NewCost having a value, so a record with no NewCost gives 0 even when extra
    ''' or freight costs are set. Example: NewCost 12, discount 0.1, extra 0.5, freight 1 gives 10.8
    ''' + 0.5 + 1 = 12.3.
    ''' </summary>
    Public ReadOnly Property NewTotalCost() As Decimal
        Get
            Dim l_Result As New Decimal
            If Me.NewCost.HasValue Then
                If Me.Cost_Discount_NR.HasValue Then
                    l_Result = CDec(Me.NewCost - Me.NewCost * Me.Cost_Discount_NR)
                Else
                    l_Result = Me.NewCost
                End If
            End If
            If Me.NewCost.HasValue Then
                If Me.Extra_Cost_NR.HasValue Then
                    l_Result += Me.Extra_Cost_NR
                End If
            End If
            If Me.NewCost.HasValue Then
                If Me.Freight_Cost_NR.HasValue Then
                    l_Result += Me.Freight_Cost_NR
                End If
            End If
            Return l_Result
        End Get
    End Property
    ''' <summary>
    ''' One editable cost for the caller: NewCost if set, else Cost, else 0. The setter writes only
    ''' NewCost, so after any assignment the getter returns that value and no longer falls back to
    ''' Cost. Example: Cost 10 and no NewCost reads 10; assigning 11 makes it read 11 while Cost
    ''' stays 10.
    ''' </summary>
    Public Property UpdatableCost() As Decimal
        Get
            If Me.NewCost.HasValue Then
                Return NewCost.Value
            End If
            If Me.Cost.HasValue Then
                Return Cost.Value
            End If
            Return 0
        End Get
        Set(ByVal value As Decimal)
            NewCost = value
        End Set
    End Property
    ''' <summary>
    ''' Price counterpart of UpdatableCost: NewPrice first, then Amnt_NR, then 0. Assigning writes
    ''' NewPrice only, leaving Amnt_NR unchanged.
    ''' </summary>
    Public Property UpdatablePrice() As Decimal
        Get
            If Me.NewPrice.HasValue Then
                Return NewPrice.Value
            End If
            If Me.Amnt_NR.HasValue Then
                Return Amnt_NR.Value
            End If
            Return 0
        End Get
        Set(ByVal value As Decimal)
            NewPrice = value
        End Set
    End Property
    ''' <summary>
    ''' String-typed so the same column can show text or a number. A Ref_Item_CD that is set and is
    ''' not exactly "CASE" gives the text "Base Item". A Nothing Ref_Item_CD or "CASE" gives
    ''' Case_Qty_NR, converted to its string form, or "0" when that has no value. Example:
    ''' Ref_Item_CD "CASE" and Case_Qty_NR 12 reads "12".
    ''' </summary>
    Public Property BaseCase_Qty_NR() As String
        Get
            If Me.Ref_Item_CD IsNot Nothing AndAlso Me.Ref_Item_CD <> "CASE" Then
                Return "Base Item"
            Else
                If Me.Case_Qty_NR.HasValue Then
                    Return Me.Case_Qty_NR.Value
                End If
            End If
            Return 0
        End Get
        Set(ByVal value As String)
            ' CDec needs numeric text here; text that is not a number, such as "Base Item", makes
            ' it throw InvalidCastException.
            Me.Case_Qty_NR = CDec(value)
        End Set
    End Property

    ''' <summary>
    ''' Reads "N" whenever Update_Base_Case_Costs_YN is Nothing; the setter stores the value as
    ''' given, so assigning Nothing also reads back as "N".
    ''' </summary>
    Public Property Update_Base_Case_Costs() As String
        Get
            If Update_Base_Case_Costs_YN IsNot Nothing Then
                Return Update_Base_Case_Costs_YN
            End If
            Return "N"
        End Get
        Set(ByVal value As String)
            Update_Base_Case_Costs_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Same "N" default as Update_Base_Case_Costs: a Nothing Auto_Update_Cost_YN reads as "N", and
    ''' the setter passes values through unchanged.
    ''' </summary>
    Public Property Auto_Update_Cost() As String
        Get
            If Auto_Update_Cost_YN IsNot Nothing Then
                Return Auto_Update_Cost_YN
            End If
            Return "N"
        End Get
        Set(ByVal value As String)
            Auto_Update_Cost_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Per-unit share of the new case cost, NewCost / Case_Qty_NR: NewCost 24 with 12 per case
    ''' gives 2. It uses NewCost, not Cost, so a record with only a current cost reads 0. The
    ''' Case_Qty_NR &gt; 0 check prevents division by zero and negative quantities.
    ''' </summary>
    Public ReadOnly Property Base_Unit_Cost() As Decimal
        Get
            If Me.Case_Qty_NR.HasValue AndAlso Me.NewCost.HasValue AndAlso Me.Case_Qty_NR > 0 AndAlso NewCost <> 0 Then
                Return Me.NewCost / Me.Case_Qty_NR
            End If
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Dollar change from Cost to NewCost: Cost 10, NewCost 11 gives 1. It returns 0 when either
    ''' value is missing, which reads the same as no change.
    ''' </summary>
    Public ReadOnly Property Cost_Diff_Dol() As Decimal
        Get
            If Me.Cost.HasValue Then
                If Me.NewCost.HasValue Then
                    Return NewCost - Cost
                End If
            End If
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Change as a fraction, not a percent: Cost 10, NewCost 11 gives 11 / 10 - 1 = 0.1. The Cost
    ''' &lt;&gt; 0 check comes before the division, so a zero cost returns 0 instead of throwing
    ''' DivideByZeroException.
    ''' </summary>
    Public ReadOnly Property Cost_Diff_Per() As Decimal
        Get
            If Me.Cost.HasValue AndAlso Cost <> 0 Then
                If Me.NewCost.HasValue Then
                    Return NewCost / Cost - 1
                End If
            End If
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Margin on the current price, (Amnt_NR - TotalCost) / Amnt_NR, built from Amnt_NR and
    ''' TotalCost, not from NewPrice or NewTotalCost. Example: price 15 and TotalCost 10.5 give 4.5
    ''' / 15 = 0.3. When cost is above price the result is negative.
    ''' </summary>
    Public ReadOnly Property CurrentMargin() As Decimal
        Get
            ' A zero or missing price returns 0 before the division, so a zero Amnt_NR never
            ' reaches the division.
            If Me.Amnt_NR.HasValue AndAlso Me.Amnt_NR <> 0 Then
                If (Me.Amnt_NR - Me.TotalCost) <> 0 Then
                    Return CDec((Me.Amnt_NR - Me.TotalCost) / Me.Amnt_NR)
                End If
            End If
            Return 0
        End Get
    End Property


End Class
