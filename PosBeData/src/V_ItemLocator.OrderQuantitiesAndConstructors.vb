' Extends the item-locator record with ordering figures: sales and stock converted from single
' units to cases, a purchase-order quantity kept on a detail line, and min/max order limits with a
' date range that raise change notifications. PO_Each_Qty reads and writes lines in the parent
' collection's PurchaseOrderDetails and only works once ParentList is set and that collection has
' both PurchaseOrderDetails and PurchaseWarehouseId. Case_Qty_NR is the divisor for every case
' figure, so a missing or zero case size makes most of these figures fall back to single units or
' to zero. The full constructor fills backing members directly; the empty one defers to LoadNew.
Imports GalriVik
Imports Newtonsoft.Json.JsonConvert


' Represents the [V_ItemLocator] object.
Partial Public Class V_ItemLocator
    Inherits BaseBizDataObject

#Region "Class Members"
    'Holds the value for the quantity of the item ordered
    Private m_OrderQty As Decimal = 0
    Private m_Case_Sale_LastYearThisMonth_Nr As Decimal?
    ''' <summary>
    ''' Divides last year's same-month unit sales by the case size, so 48 units with a case of 12
    ''' gives 4 cases. Division is Decimal and is not rounded: 50 units gives about 4.1667. When
    ''' either value is Nothing or zero, the raw unit figure comes back unchanged, so a caller can
    ''' receive units instead of cases.
    ''' </summary>
    Public ReadOnly Property Case_Sale_LastYearThisMonth_Nr As Decimal?
        Get
            If Sale_LastYearThisMonth_Nr IsNot Nothing AndAlso Case_Qty_NR IsNot Nothing AndAlso Sale_LastYearThisMonth_Nr <> 0 AndAlso Case_Qty_NR <> 0 Then
                Return Sale_LastYearThisMonth_Nr / Case_Qty_NR
            Else
                ' This branch also passes Nothing through when there is no sales figure, and
                ' returns 0 when sales are zero.
                Return Sale_LastYearThisMonth_Nr

            End If
        End Get

    End Property

    Private m_Case_Sale_LastMonth_Nr As Decimal?
    ''' <summary>
    ''' Uses the same rule as the last-year figure, applied to Sale_LastMonth_Nr: units divided by
    ''' Case_Qty_NR, or the unit figure itself when either value is Nothing or zero.
    ''' </summary>
    Public ReadOnly Property Case_Sale_LastMonth_Nr As Decimal?
        Get
            If Sale_LastMonth_Nr IsNot Nothing AndAlso Case_Qty_NR IsNot Nothing AndAlso Sale_LastMonth_Nr <> 0 AndAlso Case_Qty_NR <> 0 Then
                Return Sale_LastMonth_Nr / Case_Qty_NR
            Else
                Return Sale_LastMonth_Nr

            End If
        End Get

    End Property

    Private m_Case_Sale_TwoWeeksAgo_Nr As Decimal?
    ''' <summary>
    ''' Uses the same conversion on Sale_2WeeksAgo_Nr. With 30 units and a case of 6 it gives 5;
    ''' with no case size it gives 30.
    ''' </summary>
    Public ReadOnly Property Case_Sale_TwoWeeksAgo_Nr As Decimal?
        Get
            If Sale_2WeeksAgo_Nr IsNot Nothing AndAlso Case_Qty_NR IsNot Nothing AndAlso Sale_2WeeksAgo_Nr <> 0 AndAlso Case_Qty_NR <> 0 Then
                Return Sale_2WeeksAgo_Nr / Case_Qty_NR
            Else
                Return Sale_2WeeksAgo_Nr

            End If
        End Get

    End Property

    ''' <summary>
    ''' The getter finds this item's line in the parent's purchase order for the parent's
    ''' PurchaseWarehouseId and returns that line's Qty_NR. It returns 0 when no line matches. It
    ''' returns Nothing when ParentList, its PurchaseOrderDetails or its PurchaseWarehouseId is
    ''' missing, because the getter then ends without a Return.
    ''' </summary>
    Public Property PO_Each_Qty As Decimal?
        Get
            If m_ParentList IsNot Nothing AndAlso m_ParentList.PurchaseOrderDetails IsNot Nothing AndAlso m_ParentList.PurchaseWarehouseId IsNot Nothing Then


                Dim linefound As Boolean = False
                Dim PurchaseOrderDtl As PurchaseOrderDtl
                For Each PurchaseOrderDtl In m_ParentList.PurchaseOrderDetails
                    ' A line matches only on an equal Item_ID and an equal Warehouse_ID. A line
                    ' whose Warehouse_ID is Nothing gives a Nothing comparison, which If treats as
                    ' False, so such a line never matches.
                    If PurchaseOrderDtl.Item_ID IsNot Nothing AndAlso PurchaseOrderDtl.Item_ID = Item_ID And m_ParentList.PurchaseWarehouseId = PurchaseOrderDtl.Warehouse_ID Then
                        linefound = True
                        ' Returns the first matching line. Any later duplicate lines for the same
                        ' item and warehouse are never read.
                        Return PurchaseOrderDtl.Qty_NR
                    End If
                Next
                If linefound = False Then
                    Return 0
                End If
            End If

        End Get
        Set(value As Decimal?)
            ' The setter writes to the first matching line, or builds a new line when none
            ' matches. It relies on the same parent preconditions as the getter; without them the
            ' assignment is silently ignored.
            Dim handled As Boolean = False
            If m_ParentList IsNot Nothing AndAlso m_ParentList.PurchaseOrderDetails IsNot Nothing AndAlso m_ParentList.PurchaseWarehouseId IsNot Nothing Then


                For Each PurchaseOrderDtl As PurchaseOrderDtl In m_ParentList.PurchaseOrderDetails
                    If PurchaseOrderDtl.Item_ID IsNot Nothing AndAlso PurchaseOrderDtl.Item_ID = Item_ID And m_ParentList.PurchaseWarehouseId = PurchaseOrderDtl.Warehouse_ID Then

                        ' The each quantity goes on the line as given, even 0 or Nothing, so
                        ' clearing a quantity leaves the line in place rather than removing it.
                        PurchaseOrderDtl.Qty_NR = value


                        ' Case_NR is derived from the each quantity: 24 each with a case of 12
                        ' stores 2. With no usable case size it stores the each count itself,
                        ' which matches the fallback in the sales case properties.
                        If value IsNot Nothing AndAlso Case_Qty_NR IsNot Nothing AndAlso value <> 0 AndAlso Case_Qty_NR <> 0 Then
                            PurchaseOrderDtl.Case_NR = value / Case_Qty_NR
                        Else
                            PurchaseOrderDtl.Case_NR = value
                        End If

                        NotifyPropertyChangedNoValidateNoHasChangeNotify("PO_Each_Qty")
                        handled = True
                        ' Only the first matching line is updated, which keeps the setter
                        ' consistent with what the getter reads back.
                        Exit For
                    End If
                Next
                ' A new line is built only when the value is a non-zero number. For Nothing, value
                ' <> 0 yields Nothing, which If treats as False, so setting Nothing or 0 on an
                ' item with no line adds nothing.
                If handled = False AndAlso value <> 0 Then
                    'Define New PO if item Not present on PO and user is trying to add quantity for it
                    Dim Dtl = m_ParentList.PurchaseOrderDetails.NewPurchaseOrderDtl()
                    Dtl.Item_ID = Item_ID
                    Dtl.Activ_YN = "Y"
                    Dtl.Case_Qty_NR = Case_Qty_NR
                    Dtl.Qty_NR = value

                    ' Uses the same case derivation as for an existing line, for example 36 each
                    ' with a case of 12 gives Case_NR of 3.
                    If value IsNot Nothing AndAlso Case_Qty_NR IsNot Nothing AndAlso value <> 0 AndAlso Case_Qty_NR <> 0 Then
                        Dtl.Case_NR = value / Case_Qty_NR
                    Else
                        Dtl.Case_NR = value
                    End If
                    Dtl.Category_Name_Tx = Category
                    Dtl.Color_Name_TX = Color
                    Dtl.Color_ID = Color_ID
                    ' The line's unit cost comes from Catalog_Cost_NR, not from the Cost_NR member
                    ' set in the constructor.
                    Dtl.Cost_NR = Catalog_Cost_NR
                    Dtl.Case_Cost_NR = Case_Cost_NR
                    Dtl.Dept_Name_Tx = Dept
                    Dtl.Discontinued_YN = Discontinued_YN
                    Dtl.Item_Desc_TX = Name_TX
                    Dtl.ItemNum = UPC_TX
                    Dtl.Mfg_ID = Mfg_ID
                    Dtl.Ref_Item_CD = Ref_Item_CD
                    Dtl.Ref_Unit_CD = Ref_Unit_CD
                    Dtl.Size_TX = Size_TX
                    Dtl.Style_TX = Style_TX
                    Dtl.Vendor_PartNo_TX = Vendor_Part_No
                    Dtl.Warehouse_ID = m_ParentList.PurchaseWarehouseId
                    NotifyPropertyChangedNoValidateNoHasChangeNotify("PO_Each_Qty")

                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Assigns and notifies only when the value really changes: from Nothing to a number, from a
    ''' number to Nothing, or from one number to a different one. Setting the same value again, or
    ''' Nothing over Nothing, raises no notification. The getter returns the backing field, so
    ''' reading the property or the field in these checks gives the same result.
    ''' </summary>
    Public Property Order_Min_Nr As Decimal?
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Order_Min_Nr.HasValue Then
                m_Order_Min_Nr = value
                NotifyPropertyChanged("Order_Min_Nr")
            ElseIf Order_Min_Nr.HasValue And Not value.HasValue Then
                m_Order_Min_Nr = value
                NotifyPropertyChanged("Order_Min_Nr")
            ElseIf value.HasValue AndAlso Order_Min_Nr.HasValue AndAlso Not value.Equals(m_Order_Min_Nr) Then
                m_Order_Min_Nr = value
                NotifyPropertyChanged("Order_Min_Nr")
            End If
        End Set
        Get
            Return m_Order_Min_Nr
        End Get
    End Property

    ''' <summary>
    ''' Uses the same change-only rule as Order_Min_Nr. Nothing checks that the maximum is at least
    ''' the minimum.
    ''' </summary>
    Public Property Order_Max_Nr As Decimal?
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Order_Max_Nr.HasValue Then
                m_Order_Max_Nr = value
                NotifyPropertyChanged("Order_Max_Nr")
            ElseIf Order_Max_Nr.HasValue And Not value.HasValue Then
                m_Order_Max_Nr = value
                NotifyPropertyChanged("Order_Max_Nr")
            ElseIf value.HasValue AndAlso Order_Max_Nr.HasValue AndAlso Not value.Equals(m_Order_Max_Nr) Then
                m_Order_Max_Nr = value
                NotifyPropertyChanged("Order_Max_Nr")
            End If
        End Set
        Get
            Return m_Order_Max_Nr
        End Get
    End Property

    ''' <summary>
    ''' Uses the same change-only rule for the start date. Equals compares the full Date value, so a
    ''' different time of day on the same day counts as a change.
    ''' </summary>
    Public Property MinMax_Start_Dt As Date?
        Set(ByVal value As Date?)
            If value.HasValue And Not m_MinMax_Start_Dt.HasValue Then
                m_MinMax_Start_Dt = value
                NotifyPropertyChanged("MinMax_Start_Dt")
            ElseIf m_MinMax_Start_Dt.HasValue And Not value.HasValue Then
                m_MinMax_Start_Dt = value
                NotifyPropertyChanged("MinMax_Start_Dt")
            ElseIf value.HasValue AndAlso MinMax_Start_Dt.HasValue AndAlso Not value.Equals(m_MinMax_Start_Dt) Then
                m_MinMax_Start_Dt = value
                NotifyPropertyChanged("MinMax_Start_Dt")
            End If
        End Set
        Get
            Return m_MinMax_Start_Dt
        End Get
    End Property

    ''' <summary>
    ''' Uses the same change-only rule for the end date. Nothing checks its order against
    ''' MinMax_Start_Dt.
    ''' </summary>
    Public Property MinMax_End_Dt As Date?
        Set(ByVal value As Date?)
            If value.HasValue And Not m_MinMax_End_Dt.HasValue Then
                m_MinMax_End_Dt = value
                NotifyPropertyChanged("MinMax_End_Dt")
            ElseIf m_MinMax_End_Dt.HasValue And Not value.HasValue Then
                m_MinMax_End_Dt = value
                NotifyPropertyChanged("MinMax_End_Dt")
            ElseIf value.HasValue AndAlso MinMax_End_Dt.HasValue AndAlso Not value.Equals(m_MinMax_End_Dt) Then
                m_MinMax_End_Dt = value
                NotifyPropertyChanged("MinMax_End_Dt")
            End If
        End Set
        Get
            Return m_MinMax_End_Dt
        End Get
    End Property
    ''' <summary>
    ''' Computes Inventory_Qty_NR divided by Case_Qty_NR when the case size is positive. For
    ''' example, 30 on hand with a case of 12 gives 2.5. A negative inventory gives negative cases.
    ''' The result is 0 when the case size is Nothing, zero or negative.
    ''' </summary>
    Public ReadOnly Property Case_Inventory_Qty_NR As Decimal ' This method Is meant To Get number of inventory cases, assuming that Case Qty available On the ILM record, otherwise it will give a zero
        Get
            If Case_Qty_NR IsNot Nothing Then
                If Case_Qty_NR > 0 Then
                    Return Inventory_Qty_NR / Case_Qty_NR
                End If
            End If
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Unlike the inventory figure, this returns 0 unless the warehouse quantity itself is
    ''' positive, so negative warehouse stock never shows as cases. A Nothing Case_Qty_NR makes the
    ''' &gt; 0 test Nothing, which counts as False, so it also yields 0.
    ''' </summary>
    Public ReadOnly Property Case_Warehouse_Qty_NR As Decimal ' This method Is meant To Get number of warehouse cases, assuming that Case Qty available On the ILM record, otherwise it will give a zero
        Get
            If Warehouse_Qty_Nr IsNot Nothing Then
                If Warehouse_Qty_Nr > 0 AndAlso Case_Qty_NR > 0 Then
                    Return Warehouse_Qty_Nr / Case_Qty_NR
                End If
            End If
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Keyed by Integer and created empty for each instance, so ItemOptions is never Nothing unless
    ''' a caller assigns Nothing.
    ''' </summary>
    Dim m_ItemOptions As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)

    ''' <summary>
    ''' The setter replaces the whole dictionary instance. Anyone holding the previous reference
    ''' will not see later changes.
    ''' </summary>
    Public Property ItemOptions() As Dictionary(Of Integer, String)
        Get
            Return m_ItemOptions
        End Get
        Set(ByVal value As Dictionary(Of Integer, String))
            m_ItemOptions = value
        End Set
    End Property
#End Region ' Class Members

#Region "Constructors"
    ''' <summary>
    ''' Sets the same LabelQty and OrderByNum defaults as the full constructor, then hands the
    ''' remaining initialisation to LoadNew.
    ''' </summary>
    Public Sub New()
        LabelQty = 1
        OrderByNum = 0
        LoadNew()
    End Sub
    ' Complete constructor.
    Public Sub New( _
        ByVal nItem_ID As Decimal?, _
        ByVal nName_TX As String, _
        ByVal nDesc_TX As String, _
        ByVal nDept_ID As Decimal?, _
        ByVal nCategory_ID As Decimal?, _
        ByVal nSub_Category_ID As Decimal?, _
        ByVal nStyle_TX As String, _
        ByVal nSize_TX As String, _
        ByVal nRef_Unit_CD As Decimal?, _
        ByVal nColor_ID As Decimal?, _
        ByVal nMfg_ID As Decimal?, _
        ByVal nVendor_Name_TX As String, _
        ByVal nRef_Item_CD As String, _
        ByVal nImage_Url_TX As String, _
        ByVal nTax_YN As String, _
        ByVal nFract_YN As String, _
        ByVal nPrompt_For_Price_YN As String, _
        ByVal nPOS_Discountable_YN As String, _
        ByVal nVariable_Weight_YN As String, _
        ByVal nFood_Stamps_YN As String, _
        ByVal nParent_Item_ID As Decimal?, _
        ByVal nRain_Check_YN As String, _
        ByVal nCreat_BY As String, _
        ByVal nCreat_DT As Date?, _
        ByVal nMod_BY As String, _
        ByVal nMod_DT As Date?, _
        ByVal nActiv_YN As String, _
        ByVal nUPC_TX As String, _
        ByVal nColor As String, _
        ByVal nItemType As String, _
        ByVal nDept As String, _
        ByVal nCategory As String, _
        ByVal nSub_Category As String, _
        ByVal nReg_Price_NR As Decimal?, _
        ByVal nAmnt_NR As Decimal?, _
        ByVal nLast_Price_Change_DT As Date?, _
        ByVal nUPC As String, _
        ByVal nAutoSku As String, _
        ByVal nVendor_ID As Decimal?, _
        ByVal nVendor_Part_No As String, _
        ByVal nMin_Qty_Nr As Decimal?, _
        ByVal nInvoice_Qty As Decimal?, _
        ByVal nPrimaryCaseOrder_Qty As Decimal?, _
        ByVal nCustom As String, _
        ByVal nUnit_Name_TX As String, _
        ByVal nMfg_Type_Name_TX As String, _
        ByVal nMfg_Type_CD As Decimal?, _
        ByVal nDeposit_Item_ID As Decimal?, _
        ByVal nTax1_ID As Decimal?, _
        ByVal nTax2_ID As Decimal?, _
        ByVal nTax3_ID As Decimal?, _
        ByVal nTax4_ID As Decimal?, _
        ByVal nTax5_ID As Decimal?, _
        ByVal nTax6_ID As Decimal?, _
        ByVal nRef_Custom_ID As Decimal?, _
        ByVal nInventory_Qty_NR As Decimal?, _
        ByVal nDiscontinued_YN As String, _
        ByVal nTransmitToScale_YN As String, _
        ByVal nCalculateQtyFromPrice_YN As String, _
        ByVal nSendSpecialPrices_YN As String, _
        ByVal nPLU_TX As String, _
        ByVal nScale_Desc_TX As String, _
        ByVal nOverride_Desc_YN As String, _
        ByVal nWrapped_Tare_Wght_NR As Decimal?, _
        ByVal nUnwrapped_Tare_Wght_NR As Decimal?, _
        ByVal nIngredients_TX As String, _
        ByVal nIngredients_ID As Decimal?, _
        ByVal nShelf_Life_TX As String, _
        ByVal nProduct_Life_TX As String, _
        ByVal nWeb_Item_YN As String, _
        ByVal nWeb_Deactivate_YN As String, _
        ByVal nRef_Web_Category_ID As Decimal?, _
        ByVal nWeb_Category_Num_TX As String, _
        ByVal nWebCatName As String, _
        ByVal nWeb_Link_ID As Decimal?, _
        ByVal nCost_NR As Decimal?, _
        ByVal nLastCount_DT As Date?, _
        ByVal nStore_Ingredients_TX As String, _
        ByVal nLast_Sale_DT As Date?, _
        ByVal nWeb_Inventory_Item_ID As String, _
        ByVal nWebsite_Title_TX As String, _
        ByVal nWebsite_Handle_TX As String, _
        ByVal nShipping_Weight_NR As Decimal?, _
        ByVal nRef_Web_Template_ID As Decimal?, _
        ByVal nShip_Length_NR As Decimal?, _
        ByVal nShip_Width_NR As Decimal?, _
        ByVal nShip_Height_NR As Decimal?, _
        ByVal nSEO_Title_TX As String, _
        ByVal nSEO_Desc_TX As String, _
        ByVal nWeb_Desc_TX As String, _
        ByVal nWeb_Variant_Item_ID As Decimal?, _
        ByVal nLabel_Format_TX As String, _
        ByVal nLabel_Format2_TX As String, _
        ByVal nProduct_Group_TX As String, _
        ByVal nCase_Qty_NR As Decimal?, _
        ByVal nSerialize_YN As String _
    )

        ' The full constructor does not call LoadNew. It assigns backing members directly instead
        ' of going through the public properties, so setter logic such as the change-only
        ' notifications above does not run while loading.
        LabelQty = 1
        OrderByNum = 0
        ' Set member variables.
        m_Item_ID = nItem_ID
        m_Name_TX = nName_TX
        m_Desc_TX = nDesc_TX
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Color_ID = nColor_ID
        m_Mfg_ID = nMfg_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Ref_Item_CD = nRef_Item_CD
        m_Image_Url_TX = nImage_Url_TX
        m_Tax_YN = nTax_YN
        m_Fract_YN = nFract_YN
        m_Prompt_For_Price_YN = nPrompt_For_Price_YN
        m_POS_Discountable_YN = nPOS_Discountable_YN
        m_Variable_Weight_YN = nVariable_Weight_YN
        m_Food_Stamps_YN = nFood_Stamps_YN
        m_Parent_Item_ID = nParent_Item_ID
        m_Rain_Check_YN = nRain_Check_YN
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_UPC_TX = nUPC_TX
        m_Color = nColor
        m_ItemType = nItemType
        m_Dept = nDept
        m_Category = nCategory
        m_Sub_Category = nSub_Category
        m_Reg_Price_NR = nReg_Price_NR
        m_Amnt_NR = nAmnt_NR
        m_Last_Price_Change_DT = nLast_Price_Change_DT
        m_UPC = nUPC
        m_AutoSku = nAutoSku
        m_Vendor_ID = nVendor_ID
        m_Vendor_Part_No = nVendor_Part_No
        m_Min_Qty_Nr = nMin_Qty_Nr
        m_Invoice_Qty = nInvoice_Qty
        m_PrimaryCaseOrder_Qty = nPrimaryCaseOrder_Qty
        m_Custom = nCustom
        m_Unit_Name_TX = nUnit_Name_TX
        m_Mfg_Type_Name_TX = nMfg_Type_Name_TX
        m_Mfg_Type_CD = nMfg_Type_CD
        m_Deposit_Item_ID = nDeposit_Item_ID
        m_Tax1_ID = nTax1_ID
        m_Tax2_ID = nTax2_ID
        m_Tax3_ID = nTax3_ID
        m_Tax4_ID = nTax4_ID
        m_Tax5_ID = nTax5_ID
        m_Tax6_ID = nTax6_ID
        m_Ref_Custom_ID = nRef_Custom_ID
        m_Inventory_Qty_NR = nInventory_Qty_NR
        m_Discontinued_YN = nDiscontinued_YN
        m_TransmitToScale_YN = nTransmitToScale_YN
        m_CalculateQtyFromPrice_YN = nCalculateQtyFromPrice_YN
        m_SendSpecialPrices_YN = nSendSpecialPrices_YN
        m_PLU_TX = nPLU_TX
        m_Scale_Desc_TX = nScale_Desc_TX
        m_Override_Desc_YN = nOverride_Desc_YN
        m_Wrapped_Tare_Wght_NR = nWrapped_Tare_Wght_NR
        m_Unwrapped_Tare_Wght_NR = nUnwrapped_Tare_Wght_NR
        m_Ingredients_TX = nIngredients_TX
        m_Ingredients_ID = nIngredients_ID
        m_Shelf_Life_TX = nShelf_Life_TX
        m_Product_Life_TX = nProduct_Life_TX
        m_Web_Item_YN = nWeb_Item_YN
        m_Web_Deactivate_YN = nWeb_Deactivate_YN
        m_Ref_Web_Category_ID = nRef_Web_Category_ID
        m_Web_Category_Num_TX = nWeb_Category_Num_TX
        m_WebCatName = nWebCatName
        m_Web_Link_ID = nWeb_Link_ID
        m_Cost_NR = nCost_NR
        m_LastCount_DT = nLastCount_DT
        m_Store_Ingredients_TX = nStore_Ingredients_TX
        m_Last_Sale_DT = nLast_Sale_DT
        m_Web_Inventory_Item_ID = nWeb_Inventory_Item_ID
        m_Website_Title_TX = nWebsite_Title_TX
        m_Website_Handle_TX = nWebsite_Handle_TX
        m_Shipping_Weight_NR = nShipping_Weight_NR
        m_Ref_Web_Template_ID = nRef_Web_Template_ID
        m_Ship_Length_NR = nShip_Length_NR
        m_Ship_Width_NR = nShip_Width_NR
        m_Ship_Height_NR = nShip_Height_NR
        m_SEO_Title_TX = nSEO_Title_TX
        m_SEO_Desc_TX = nSEO_Desc_TX
        m_Web_Desc_TX = nWeb_Desc_TX
        m_Web_Variant_Item_ID = nWeb_Variant_Item_ID
        m_Label_Format_TX = nLabel_Format_TX
        m_Label_Format2_TX = nLabel_Format2_TX
        m_Product_Group_TX = nProduct_Group_TX
        ' This value becomes the divisor for every case conversion in this class and for the
        ' Case_NR of new purchase order lines.
        m_Case_Qty_NR = nCase_Qty_NR
        m_Serialize_YN = nSerialize_YN

    End Sub
#End Region ' Constructors

#Region "Public Properties"
    ''' <summary>
    ''' Holding the collection lets PO_Each_Qty reach PurchaseOrderDetails and PurchaseWarehouseId.
    ''' Until a collection is assigned, that property reads Nothing and ignores writes.
    ''' </summary>
    Private Property m_ParentList As V_ItemLocatorCollection
    Public Property ParentList() As V_ItemLocatorCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_ItemLocatorCollection)
            m_ParentList = Value
        End Set
    End Property

    Private m_Selected As Boolean = False

#End Region ' Public Properties

#Region "Public Methods"
#End Region ' Public Methods

End Class ' End of class.
