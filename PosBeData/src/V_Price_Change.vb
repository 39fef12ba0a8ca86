''' <summary>
''' Business object for one item's pending price change. It keeps three copies of every field. The
''' current values back the public properties. The Org copy is taken by AcceptChanges and read
''' through the Original* properties. The Old copy is taken by BeginEdit and put back by CancelEdit.
''' Adding or renaming a field means touching the backing field and property, the long constructor,
''' both snapshot blocks, AcceptChanges, BeginEdit, CancelEdit, the Original* property,
''' LoadDataFromDto, GetDto and GetClone. A field left out of any of these is silently skipped by
''' that step.
''' </summary>
Public Class V_Price_Change
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Selection flag for the UI. It is not part of either snapshot, the transfer object or the
    ''' clone, and setting it calls no NotifyPropertyChanged.
    ''' </summary>
    Private m_Selected As Boolean = False
    ''' <summary>
    ''' Plain get/set with no change check, so assigning the same value is harmless and raises
    ''' nothing.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            Return m_Selected
        End Get
        Set(ByVal value As Boolean)
            m_Selected = value
        End Set
    End Property

    ''' <summary>
    ''' Computed on every read and never stored, so it is not in the snapshots, the transfer object
    ''' or the clone. No notification carries this name, so a view that shows it must refresh when
    ''' Amnt_NR or NewPrice changes.
    ''' </summary>
    Public ReadOnly Property Difference() As Decimal
        Get
            ' Both prices must be present. Reading .Value on an empty Nullable would throw, so the
            ' check comes before the subtraction.
            If Me.Amnt_NR IsNot Nothing AndAlso Me.NewPrice IsNot Nothing Then
                ' Current price minus new price. For example, Amnt_NR 4.99 and NewPrice 3.49 give
                ' 1.50. A positive result means the new price is lower, and a negative one means
                ' it is higher. Decimal arithmetic keeps cents exact, so there is no rounding
                ' drift.
                Return Me.Amnt_NR - Me.NewPrice
            Else
                ' With either price missing the result is 0. A zero can therefore mean equal
                ' prices or a missing price, and callers that care must test Amnt_NR and NewPrice
                ' themselves.
                Return 0
            End If
        End Get

    End Property

    ''' <summary>
    ''' Parameterless form used by GetClone and by callers that fill the object through the property
    ''' setters afterwards.
    ''' </summary>
    Public Sub New()
        ' Only the inherited LoadNew is called here. Every field declared in this class keeps its
        ' declared default unless LoadNew writes it, and Selected starts as False. GetClone
        ' depends on this form and then fills the new object through the property setters, so the
        ' clone's own change checks and notifications run for each copied value.
        Me.LoadNew()
    End Sub
    ''' <summary>
    ''' Positional constructor with one argument per field, in declaration order. Arguments of the
    ''' same type sit next to each other, so a swap between them compiles without warning. Callers
    ''' must pass them in exactly this order.
    ''' </summary>
    Public Sub New( _
       ByVal nItem_ID As System.Nullable(Of Decimal), _
ByVal nName_TX As String, _
ByVal nDesc_TX As String, _
ByVal nDept_ID As System.Nullable(Of Decimal), _
ByVal nCategory_ID As System.Nullable(Of Decimal), _
ByVal nSub_Category_ID As System.Nullable(Of Decimal), _
ByVal nStyle_TX As String, _
ByVal nSize_TX As String, _
ByVal nColor_ID As System.Nullable(Of Decimal), _
ByVal nMfg_ID As System.Nullable(Of Decimal), _
ByVal nRef_Item_CD As String, _
ByVal nImage_Url_TX As String, _
ByVal nTax_YN As String, _
ByVal nFract_YN As String, _
ByVal nPrompt_For_Price_YN As String, _
ByVal nPOS_Discountable_YN As String, _
ByVal nVariable_Weight_YN As String, _
ByVal nFood_Stamps_YN As String, _
ByVal nRain_Check_YN As String, _
ByVal nCreat_BY As String, _
ByVal nCreat_DT As System.Nullable(Of Date), _
ByVal nMod_BY As String, _
ByVal nMod_DT As System.Nullable(Of Date), _
ByVal nActiv_YN As String, _
ByVal nUPC_TX As String, _
ByVal nAmnt_NR As System.Nullable(Of Decimal), _
ByVal nRef_Price_CD As String, _
ByVal nColor As String, _
ByVal nItemType As String, _
ByVal nDept As String, _
ByVal nCategory As String, _
ByVal nSub_Category As String, _
ByVal nStart_Time_DT As System.Nullable(Of Date), _
ByVal nNewPrice As System.Nullable(Of Decimal), _
ByVal nNewFormula As String, _
ByVal nNewFormulaCustGroup_ID As System.Nullable(Of Decimal), _
ByVal nPriceStore As System.Nullable(Of Decimal), _
ByVal nCustom As String, _
ByVal nRef_Custom_ID As System.Nullable(Of Decimal), _
ByVal nRef_Unit_CD As System.Nullable(Of Decimal), _
ByVal nUnit_Name_TX As String, _
ByVal nVendor_Name_TX As String, _
ByVal nMfg_Type_Name_TX As String, _
ByVal nMfg_Type_CD As System.Nullable(Of Decimal), _
ByVal nDeposit_Item_ID As System.Nullable(Of Decimal), _
ByVal nTax1_ID As System.Nullable(Of Decimal), _
ByVal nTax2_ID As System.Nullable(Of Decimal), _
ByVal nTax3_ID As System.Nullable(Of Decimal), _
ByVal nTax4_ID As System.Nullable(Of Decimal), _
ByVal nTax5_ID As System.Nullable(Of Decimal), _
ByVal nTax6_ID As System.Nullable(Of Decimal), _
ByVal nDeposit_Item_Name_TX As String, _
ByVal nCost_NR As System.Nullable(Of Decimal), _
ByVal nInventory_Qty_NR As System.Nullable(Of Decimal), _
ByVal nDiscontinued_YN As String, _
ByVal nTransmitToScale_YN As String, _
ByVal nDeleteFromScale_YN As String, _
ByVal nCalculateQtyFromPrice_YN As String, _
ByVal nSendSpecialPrices_YN As String, _
ByVal nPLU_TX As String, _
ByVal nOverride_Desc_YN As String, _
ByVal nScale_Desc_TX As String, _
ByVal nWrapped_Tare_Wght_NR As System.Nullable(Of Decimal), _
ByVal nUnwrapped_Tare_Wght_NR As System.Nullable(Of Decimal), _
ByVal nIngredients_TX As String, _
ByVal nIngredients_ID As System.Nullable(Of Decimal), _
ByVal nShelf_Life_TX As String, _
ByVal nProduct_Life_TX As String, _
ByVal nDept_Num_ID As System.Nullable(Of Decimal), _
ByVal nTarget_Margin_NR As System.Nullable(Of Decimal), _
ByVal nLabel_Format_TX As String, _
ByVal nForce_Tare_YN As String, _
ByVal nTax_Category_Code_ID As System.Nullable(Of Decimal), _
ByVal nRef_Tax_CD As String, _
ByVal nPriceChange_DT As System.Nullable(Of Date), _
ByVal nForce_Shelf_Life_YN As String, _
ByVal nForce_Product_Life_YN As String _
)
        ' Writes go straight to the backing fields and bypass the setters, so no
        ' NotifyPropertyChanged is raised here and no equality checks run. LoadNew, AcceptChanges
        ' and BeginEdit are not called. The Org and Old copies stay at their defaults until
        ' AcceptChanges or BeginEdit runs, and DtoGUID is not set.
        Me.m_Item_ID = nItem_ID
        ' The string is stored exactly as passed, so Nothing and "" stay distinct here even though
        ' the Name_TX setter treats them alike. A later Name_TX = "" over a stored Nothing then
        ' changes nothing and raises nothing, and the field keeps Nothing.
        Me.m_Name_TX = nName_TX
        Me.m_Desc_TX = nDesc_TX
        ' A department id of 0 is stored as a present value, and only Nothing leaves the field
        ' empty. The same holds for every Nullable argument in this block, because each is
        ' assigned with no test of its value.
        Me.m_Dept_ID = nDept_ID
        Me.m_Category_ID = nCategory_ID
        Me.m_Sub_Category_ID = nSub_Category_ID
        Me.m_Style_TX = nStyle_TX
        Me.m_Size_TX = nSize_TX
        Me.m_Color_ID = nColor_ID
        Me.m_Mfg_ID = nMfg_ID
        Me.m_Ref_Item_CD = nRef_Item_CD
        Me.m_Image_Url_TX = nImage_Url_TX
        Me.m_Tax_YN = nTax_YN
        Me.m_Fract_YN = nFract_YN
        Me.m_Prompt_For_Price_YN = nPrompt_For_Price_YN
        Me.m_POS_Discountable_YN = nPOS_Discountable_YN
        Me.m_Variable_Weight_YN = nVariable_Weight_YN
        Me.m_Food_Stamps_YN = nFood_Stamps_YN
        Me.m_Rain_Check_YN = nRain_Check_YN
        ' The audit fields are taken from the arguments like any other field. This constructor
        ' does not fill them from the clock or from any user context, so a caller that wants them
        ' set must pass them.
        Me.m_Creat_BY = nCreat_BY
        Me.m_Creat_DT = nCreat_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Activ_YN = nActiv_YN
        Me.m_UPC_TX = nUPC_TX
        ' Difference reads the Amnt_NR and NewPrice getters, which see these fields at once, so
        ' Difference is valid straight after construction. For example, nAmnt_NR 4.99 and
        ' nNewPrice 3.49 give 1.50.
        Me.m_Amnt_NR = nAmnt_NR
        Me.m_Ref_Price_CD = nRef_Price_CD
        Me.m_Color = nColor
        Me.m_ItemType = nItemType
        Me.m_Dept = nDept
        Me.m_Category = nCategory
        Me.m_Sub_Category = nSub_Category
        Me.m_Start_Time_DT = nStart_Time_DT
        ' A Nothing passed here makes Difference return 0 until NewPrice is set, whatever nAmnt_NR
        ' holds, because Difference needs both sides present.
        Me.m_NewPrice = nNewPrice
        Me.m_NewFormula = nNewFormula
        Me.m_NewFormulaCustGroup_ID = nNewFormulaCustGroup_ID
        Me.m_PriceStore = nPriceStore
        Me.m_Custom = nCustom
        Me.m_Ref_Custom_ID = nRef_Custom_ID
        Me.m_Ref_Unit_CD = nRef_Unit_CD
        Me.m_Unit_Name_TX = nUnit_Name_TX
        Me.m_Vendor_Name_TX = nVendor_Name_TX
        Me.m_Mfg_Type_Name_TX = nMfg_Type_Name_TX
        Me.m_Mfg_Type_CD = nMfg_Type_CD
        Me.m_Deposit_Item_ID = nDeposit_Item_ID
        ' The six tax id slots are positional. Passing the ids in another order moves them into
        ' other slots without any error, since all six parameters have the same type.
        Me.m_Tax1_ID = nTax1_ID
        Me.m_Tax2_ID = nTax2_ID
        Me.m_Tax3_ID = nTax3_ID
        Me.m_Tax4_ID = nTax4_ID
        Me.m_Tax5_ID = nTax5_ID
        Me.m_Tax6_ID = nTax6_ID
        Me.m_Deposit_Item_Name_TX = nDeposit_Item_Name_TX
        Me.m_Cost_NR = nCost_NR
        Me.m_Inventory_Qty_NR = nInventory_Qty_NR
        Me.m_Discontinued_YN = nDiscontinued_YN
        Me.m_TransmitToScale_YN = nTransmitToScale_YN
        Me.m_DeleteFromScale_YN = nDeleteFromScale_YN
        Me.m_CalculateQtyFromPrice_YN = nCalculateQtyFromPrice_YN
        Me.m_SendSpecialPrices_YN = nSendSpecialPrices_YN
        Me.m_PLU_TX = nPLU_TX
        Me.m_Override_Desc_YN = nOverride_Desc_YN
        Me.m_Scale_Desc_TX = nScale_Desc_TX
        Me.m_Wrapped_Tare_Wght_NR = nWrapped_Tare_Wght_NR
        Me.m_Unwrapped_Tare_Wght_NR = nUnwrapped_Tare_Wght_NR
        Me.m_Ingredients_TX = nIngredients_TX
        Me.m_Ingredients_ID = nIngredients_ID
        Me.m_Shelf_Life_TX = nShelf_Life_TX
        Me.m_Product_Life_TX = nProduct_Life_TX
        Me.m_Dept_Num_ID = nDept_Num_ID
        Me.m_Target_Margin_NR = nTarget_Margin_NR
        Me.m_Label_Format_TX = nLabel_Format_TX
        Me.m_Force_Tare_YN = nForce_Tare_YN
        Me.m_Tax_Category_Code_ID = nTax_Category_Code_ID
        Me.m_Ref_Tax_CD = nRef_Tax_CD
        ' The date is stored as given, with its Kind kept. The Date setters later compare by ticks
        ' only, so this Kind stays until a value with different ticks is assigned through
        ' PriceChange_DT.
        Me.m_PriceChange_DT = nPriceChange_DT
        Me.m_Force_Shelf_Life_YN = nForce_Shelf_Life_YN
        ' This last assignment matches the last parameter. The block writes 77 fields in the same
        ' order as the parameter list, so a missing or swapped line shows up when the two lists
        ' are compared side by side.
        Me.m_Force_Product_Life_YN = nForce_Product_Life_YN

    End Sub

    ''' <summary>
    ''' Friend so the collection type in this assembly can attach or detach the item without going
    ''' through the property. CancelEdit uses it to drop an unsaved new item from its list.
    ''' </summary>
    Friend m_ParentList As V_Price_ChangeCollection
    ''' <summary>
    ''' Nothing when the item belongs to no list. CancelEdit then skips the removal step.
    ''' </summary>
    Public Property ParentList() As V_Price_ChangeCollection
        Get
            ' Returns the reference last stored by the setter or written directly through the
            ' Friend field. There is no lookup in the list, so the result does not prove the item
            ' is still in that list.
            Return m_ParentList
        End Get
        Set(ByVal value As V_Price_ChangeCollection)
            ' Only the reference changes. The item is not added to value and not removed from any
            ' earlier list, so the caller must keep list membership and this reference in
            ' agreement, or CancelEdit will call Remove on the wrong list.
            m_ParentList = value
        End Set
    End Property


    'Originals-------------------------------------------------'
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Every Org field has the same type as its current field, so AcceptChanges copies by plain
    ''' assignment. Nullable values are copied by value and strings cannot change in place, so
    ''' editing a current field afterwards never alters its Org copy.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgDesc_TX As String
    Private m_OrgDept_ID As System.Nullable(Of Decimal)
    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Private m_OrgSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgColor_ID As System.Nullable(Of Decimal)
    Private m_OrgMfg_ID As System.Nullable(Of Decimal)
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
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgActiv_YN As String
    Private m_OrgUPC_TX As String
    ''' <summary>
    ''' Holds the current price as of the last AcceptChanges. If Amnt_NR is edited from 4.99 to 5.49
    ''' and not yet accepted, this still holds 4.99.
    ''' </summary>
    Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
    Private m_OrgRef_Price_CD As String
    Private m_OrgColor As String
    Private m_OrgItemType As String
    Private m_OrgDept As String
    Private m_OrgCategory As String
    Private m_OrgSub_Category As String
    Private m_OrgStart_Time_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Pending price as of the last AcceptChanges, read by OriginalNewPrice. CancelEdit never
    ''' writes it, so cancelling an edit to NewPrice leaves this value where the last accept put it.
    ''' </summary>
    Private m_OrgNewPrice As System.Nullable(Of Decimal)
    Private m_OrgNewFormula As String
    Private m_OrgNewFormulaCustGroup_ID As System.Nullable(Of Decimal)
    Private m_OrgPriceStore As System.Nullable(Of Decimal)
    Private m_OrgCustom As String
    Private m_OrgRef_Custom_ID As System.Nullable(Of Decimal)
    Private m_OrgRef_Unit_CD As System.Nullable(Of Decimal)
    Private m_OrgUnit_Name_TX As String
    Private m_OrgVendor_Name_TX As String
    Private m_OrgMfg_Type_Name_TX As String
    Private m_OrgMfg_Type_CD As System.Nullable(Of Decimal)
    Private m_OrgDeposit_Item_ID As System.Nullable(Of Decimal)
    Private m_OrgTax1_ID As System.Nullable(Of Decimal)
    Private m_OrgTax2_ID As System.Nullable(Of Decimal)
    Private m_OrgTax3_ID As System.Nullable(Of Decimal)
    Private m_OrgTax4_ID As System.Nullable(Of Decimal)
    Private m_OrgTax5_ID As System.Nullable(Of Decimal)
    Private m_OrgTax6_ID As System.Nullable(Of Decimal)
    Private m_OrgDeposit_Item_Name_TX As String
    Private m_OrgCost_NR As System.Nullable(Of Decimal)
    Private m_OrgInventory_Qty_NR As System.Nullable(Of Decimal)
    Private m_OrgDiscontinued_YN As String
    Private m_OrgTransmitToScale_YN As String
    Private m_OrgDeleteFromScale_YN As String
    Private m_OrgCalculateQtyFromPrice_YN As String
    Private m_OrgSendSpecialPrices_YN As String
    Private m_OrgPLU_TX As String
    Private m_OrgOverride_Desc_YN As String
    Private m_OrgScale_Desc_TX As String
    Private m_OrgWrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_OrgUnwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_OrgIngredients_TX As String
    Private m_OrgIngredients_ID As System.Nullable(Of Decimal)
    Private m_OrgShelf_Life_TX As String
    Private m_OrgProduct_Life_TX As String
    Private m_OrgDept_Num_ID As System.Nullable(Of Decimal)
    Private m_OrgTarget_Margin_NR As System.Nullable(Of Decimal)
    Private m_OrgLabel_Format_TX As String
    Private m_OrgForce_Tare_YN As String
    Private m_OrgTax_Category_Code_ID As System.Nullable(Of Decimal)
    Private m_OrgRef_Tax_CD As String
    Private m_OrgPriceChange_DT As System.Nullable(Of Date)
    Private m_OrgForce_Shelf_Life_YN As String
    ''' <summary>
    ''' Last Org field. The Org block declares one field per current field, in the same order as the
    ''' backing fields and the constructor parameters, which keeps the copy blocks easy to check
    ''' against each other.
    ''' </summary>
    Private m_OrgForce_Product_Life_YN As String


    ''' <summary>
    ''' Commits the current values as the new originals. After this, each Original* property returns
    ''' the value it held at this moment, until the next AcceptChanges. The Old edit snapshot is not
    ''' touched, so a CancelEdit still pending after this call restores the values from BeginEdit,
    ''' not these.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Copies run from current to Org, one field per line, with no checks and no notifications.
        ' No copy reads another Org field, so reordering these lines would not change the result.
        Me.m_OrgItem_ID = Me.m_Item_ID
        Me.m_OrgName_TX = Me.m_Name_TX
        Me.m_OrgDesc_TX = Me.m_Desc_TX
        Me.m_OrgDept_ID = Me.m_Dept_ID
        Me.m_OrgCategory_ID = Me.m_Category_ID
        Me.m_OrgSub_Category_ID = Me.m_Sub_Category_ID
        Me.m_OrgStyle_TX = Me.m_Style_TX
        Me.m_OrgSize_TX = Me.m_Size_TX
        Me.m_OrgColor_ID = Me.m_Color_ID
        Me.m_OrgMfg_ID = Me.m_Mfg_ID
        Me.m_OrgRef_Item_CD = Me.m_Ref_Item_CD
        Me.m_OrgImage_Url_TX = Me.m_Image_Url_TX
        Me.m_OrgTax_YN = Me.m_Tax_YN
        Me.m_OrgFract_YN = Me.m_Fract_YN
        Me.m_OrgPrompt_For_Price_YN = Me.m_Prompt_For_Price_YN
        Me.m_OrgPOS_Discountable_YN = Me.m_POS_Discountable_YN
        Me.m_OrgVariable_Weight_YN = Me.m_Variable_Weight_YN
        Me.m_OrgFood_Stamps_YN = Me.m_Food_Stamps_YN
        Me.m_OrgRain_Check_YN = Me.m_Rain_Check_YN
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgUPC_TX = Me.m_UPC_TX
        ' After this line OriginalAmnt_NR equals Amnt_NR. For example, both are 4.99 until Amnt_NR
        ' is next set through its setter or restored by CancelEdit.
        Me.m_OrgAmnt_NR = Me.m_Amnt_NR
        Me.m_OrgRef_Price_CD = Me.m_Ref_Price_CD
        Me.m_OrgColor = Me.m_Color
        Me.m_OrgItemType = Me.m_ItemType
        Me.m_OrgDept = Me.m_Dept
        Me.m_OrgCategory = Me.m_Category
        Me.m_OrgSub_Category = Me.m_Sub_Category
        Me.m_OrgStart_Time_DT = Me.m_Start_Time_DT
        ' The pending price works the same way. OriginalNewPrice and NewPrice agree right after an
        ' accept, so comparing the two at that moment shows no edit.
        Me.m_OrgNewPrice = Me.m_NewPrice
        Me.m_OrgNewFormula = Me.m_NewFormula
        Me.m_OrgNewFormulaCustGroup_ID = Me.m_NewFormulaCustGroup_ID
        Me.m_OrgPriceStore = Me.m_PriceStore
        Me.m_OrgCustom = Me.m_Custom
        Me.m_OrgRef_Custom_ID = Me.m_Ref_Custom_ID
        Me.m_OrgRef_Unit_CD = Me.m_Ref_Unit_CD
        Me.m_OrgUnit_Name_TX = Me.m_Unit_Name_TX
        Me.m_OrgVendor_Name_TX = Me.m_Vendor_Name_TX
        Me.m_OrgMfg_Type_Name_TX = Me.m_Mfg_Type_Name_TX
        Me.m_OrgMfg_Type_CD = Me.m_Mfg_Type_CD
        Me.m_OrgDeposit_Item_ID = Me.m_Deposit_Item_ID
        Me.m_OrgTax1_ID = Me.m_Tax1_ID
        Me.m_OrgTax2_ID = Me.m_Tax2_ID
        Me.m_OrgTax3_ID = Me.m_Tax3_ID
        Me.m_OrgTax4_ID = Me.m_Tax4_ID
        Me.m_OrgTax5_ID = Me.m_Tax5_ID
        Me.m_OrgTax6_ID = Me.m_Tax6_ID
        Me.m_OrgDeposit_Item_Name_TX = Me.m_Deposit_Item_Name_TX
        Me.m_OrgCost_NR = Me.m_Cost_NR
        Me.m_OrgInventory_Qty_NR = Me.m_Inventory_Qty_NR
        Me.m_OrgDiscontinued_YN = Me.m_Discontinued_YN
        Me.m_OrgTransmitToScale_YN = Me.m_TransmitToScale_YN
        Me.m_OrgDeleteFromScale_YN = Me.m_DeleteFromScale_YN
        Me.m_OrgCalculateQtyFromPrice_YN = Me.m_CalculateQtyFromPrice_YN
        Me.m_OrgSendSpecialPrices_YN = Me.m_SendSpecialPrices_YN
        Me.m_OrgPLU_TX = Me.m_PLU_TX
        Me.m_OrgOverride_Desc_YN = Me.m_Override_Desc_YN
        Me.m_OrgScale_Desc_TX = Me.m_Scale_Desc_TX
        Me.m_OrgWrapped_Tare_Wght_NR = Me.m_Wrapped_Tare_Wght_NR
        Me.m_OrgUnwrapped_Tare_Wght_NR = Me.m_Unwrapped_Tare_Wght_NR
        Me.m_OrgIngredients_TX = Me.m_Ingredients_TX
        Me.m_OrgIngredients_ID = Me.m_Ingredients_ID
        Me.m_OrgShelf_Life_TX = Me.m_Shelf_Life_TX
        Me.m_OrgProduct_Life_TX = Me.m_Product_Life_TX
        Me.m_OrgDept_Num_ID = Me.m_Dept_Num_ID
        Me.m_OrgTarget_Margin_NR = Me.m_Target_Margin_NR
        Me.m_OrgLabel_Format_TX = Me.m_Label_Format_TX
        Me.m_OrgForce_Tare_YN = Me.m_Force_Tare_YN
        Me.m_OrgTax_Category_Code_ID = Me.m_Tax_Category_Code_ID
        Me.m_OrgRef_Tax_CD = Me.m_Ref_Tax_CD
        Me.m_OrgPriceChange_DT = Me.m_PriceChange_DT
        Me.m_OrgForce_Shelf_Life_YN = Me.m_Force_Shelf_Life_YN
        ' Last copy. A current field with no line in this block keeps its previous Org value
        ' through every accept, and its Original* property would then report a stale value.
        Me.m_OrgForce_Product_Life_YN = Me.m_Force_Product_Life_YN

        ' The base call comes after every Org field is written, so whatever the base does on
        ' accept already sees the originals in their new state.
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Snapshot for the edit in progress. It is filled only by BeginEdit and read only by
    ''' CancelEdit. It is separate from the Org copy, so cancelling an edit never changes what the
    ''' Original* properties report.
    ''' </summary>
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The Old fields mirror the Org fields one for one but are written only inside BeginEdit's
    ''' guard. Until the first BeginEdit they keep their declared defaults, Nothing for every one of
    ''' them.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldDesc_TX As String
    Private m_OldDept_ID As System.Nullable(Of Decimal)
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    Private m_OldSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldColor_ID As System.Nullable(Of Decimal)
    Private m_OldMfg_ID As System.Nullable(Of Decimal)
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
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldActiv_YN As String
    Private m_OldUPC_TX As String
    ''' <summary>
    ''' Saved current price for CancelEdit. It can differ from m_OrgAmnt_NR when an AcceptChanges
    ''' ran between BeginEdit and CancelEdit, because the two snapshots are taken at different
    ''' times.
    ''' </summary>
    Private m_OldAmnt_NR As System.Nullable(Of Decimal)
    Private m_OldRef_Price_CD As String
    Private m_OldColor As String
    Private m_OldItemType As String
    Private m_OldDept As String
    Private m_OldCategory As String
    Private m_OldSub_Category As String
    Private m_OldStart_Time_DT As System.Nullable(Of Date)
    Private m_OldNewPrice As System.Nullable(Of Decimal)
    Private m_OldNewFormula As String
    Private m_OldNewFormulaCustGroup_ID As System.Nullable(Of Decimal)
    Private m_OldPriceStore As System.Nullable(Of Decimal)
    Private m_OldCustom As String
    Private m_OldRef_Custom_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Unit_CD As System.Nullable(Of Decimal)
    Private m_OldUnit_Name_TX As String
    Private m_OldVendor_Name_TX As String
    Private m_OldMfg_Type_Name_TX As String
    Private m_OldMfg_Type_CD As System.Nullable(Of Decimal)
    Private m_OldDeposit_Item_ID As System.Nullable(Of Decimal)
    Private m_OldTax1_ID As System.Nullable(Of Decimal)
    Private m_OldTax2_ID As System.Nullable(Of Decimal)
    Private m_OldTax3_ID As System.Nullable(Of Decimal)
    Private m_OldTax4_ID As System.Nullable(Of Decimal)
    Private m_OldTax5_ID As System.Nullable(Of Decimal)
    Private m_OldTax6_ID As System.Nullable(Of Decimal)
    Private m_OldDeposit_Item_Name_TX As String
    Private m_OldCost_NR As System.Nullable(Of Decimal)
    Private m_OldInventory_Qty_NR As System.Nullable(Of Decimal)
    Private m_OldDiscontinued_YN As String
    Private m_OldTransmitToScale_YN As String
    Private m_OldDeleteFromScale_YN As String
    Private m_OldCalculateQtyFromPrice_YN As String
    Private m_OldSendSpecialPrices_YN As String
    Private m_OldPLU_TX As String
    Private m_OldOverride_Desc_YN As String
    Private m_OldScale_Desc_TX As String
    Private m_OldWrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_OldUnwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_OldIngredients_TX As String
    Private m_OldIngredients_ID As System.Nullable(Of Decimal)
    Private m_OldShelf_Life_TX As String
    Private m_OldProduct_Life_TX As String
    Private m_OldDept_Num_ID As System.Nullable(Of Decimal)
    Private m_OldTarget_Margin_NR As System.Nullable(Of Decimal)
    Private m_OldLabel_Format_TX As String
    Private m_OldForce_Tare_YN As String
    Private m_OldTax_Category_Code_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Tax_CD As String
    Private m_OldPriceChange_DT As System.Nullable(Of Date)
    Private m_OldForce_Shelf_Life_YN As String
    ''' <summary>
    ''' Last Old field. BeginEdit and CancelEdit each touch all of the Old fields, so the
    ''' declaration list, the save block and the restore block must name the same fields.
    ''' </summary>
    Private m_OldForce_Product_Life_YN As String

    ''' <summary>
    ''' Starts an edit by recording the current values so CancelEdit can put them back.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes a snapshot. Repeated calls while m_Editing is
        ' already True keep the first snapshot, so a cancel returns to the state before the whole
        ' edit, not before the last call.
        If Not Me.m_Editing Then
            ' Copies go from current to Old, the reverse of the block in CancelEdit. A field that
            ' appears in one block but not the other is either never saved or never restored.
            Me.m_OldItem_ID = Me.m_Item_ID
            Me.m_OldName_TX = Me.m_Name_TX
            Me.m_OldDesc_TX = Me.m_Desc_TX
            Me.m_OldDept_ID = Me.m_Dept_ID
            Me.m_OldCategory_ID = Me.m_Category_ID
            Me.m_OldSub_Category_ID = Me.m_Sub_Category_ID
            Me.m_OldStyle_TX = Me.m_Style_TX
            Me.m_OldSize_TX = Me.m_Size_TX
            Me.m_OldColor_ID = Me.m_Color_ID
            Me.m_OldMfg_ID = Me.m_Mfg_ID
            Me.m_OldRef_Item_CD = Me.m_Ref_Item_CD
            Me.m_OldImage_Url_TX = Me.m_Image_Url_TX
            Me.m_OldTax_YN = Me.m_Tax_YN
            Me.m_OldFract_YN = Me.m_Fract_YN
            Me.m_OldPrompt_For_Price_YN = Me.m_Prompt_For_Price_YN
            Me.m_OldPOS_Discountable_YN = Me.m_POS_Discountable_YN
            Me.m_OldVariable_Weight_YN = Me.m_Variable_Weight_YN
            Me.m_OldFood_Stamps_YN = Me.m_Food_Stamps_YN
            Me.m_OldRain_Check_YN = Me.m_Rain_Check_YN
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldUPC_TX = Me.m_UPC_TX
            ' For example, Amnt_NR is 4.99 here and is later set to 5.49. CancelEdit then writes
            ' 4.99 back, and Difference follows on its next read because it is computed, not
            ' stored.
            Me.m_OldAmnt_NR = Me.m_Amnt_NR
            Me.m_OldRef_Price_CD = Me.m_Ref_Price_CD
            Me.m_OldColor = Me.m_Color
            Me.m_OldItemType = Me.m_ItemType
            Me.m_OldDept = Me.m_Dept
            Me.m_OldCategory = Me.m_Category
            Me.m_OldSub_Category = Me.m_Sub_Category
            Me.m_OldStart_Time_DT = Me.m_Start_Time_DT
            ' Saved together with Amnt_NR, so a cancel restores both sides of Difference at once
            ' and the result goes back to its value at BeginEdit.
            Me.m_OldNewPrice = Me.m_NewPrice
            Me.m_OldNewFormula = Me.m_NewFormula
            Me.m_OldNewFormulaCustGroup_ID = Me.m_NewFormulaCustGroup_ID
            Me.m_OldPriceStore = Me.m_PriceStore
            Me.m_OldCustom = Me.m_Custom
            Me.m_OldRef_Custom_ID = Me.m_Ref_Custom_ID
            Me.m_OldRef_Unit_CD = Me.m_Ref_Unit_CD
            Me.m_OldUnit_Name_TX = Me.m_Unit_Name_TX
            Me.m_OldVendor_Name_TX = Me.m_Vendor_Name_TX
            Me.m_OldMfg_Type_Name_TX = Me.m_Mfg_Type_Name_TX
            Me.m_OldMfg_Type_CD = Me.m_Mfg_Type_CD
            Me.m_OldDeposit_Item_ID = Me.m_Deposit_Item_ID
            Me.m_OldTax1_ID = Me.m_Tax1_ID
            Me.m_OldTax2_ID = Me.m_Tax2_ID
            Me.m_OldTax3_ID = Me.m_Tax3_ID
            Me.m_OldTax4_ID = Me.m_Tax4_ID
            Me.m_OldTax5_ID = Me.m_Tax5_ID
            Me.m_OldTax6_ID = Me.m_Tax6_ID
            Me.m_OldDeposit_Item_Name_TX = Me.m_Deposit_Item_Name_TX
            Me.m_OldCost_NR = Me.m_Cost_NR
            Me.m_OldInventory_Qty_NR = Me.m_Inventory_Qty_NR
            Me.m_OldDiscontinued_YN = Me.m_Discontinued_YN
            Me.m_OldTransmitToScale_YN = Me.m_TransmitToScale_YN
            Me.m_OldDeleteFromScale_YN = Me.m_DeleteFromScale_YN
            Me.m_OldCalculateQtyFromPrice_YN = Me.m_CalculateQtyFromPrice_YN
            Me.m_OldSendSpecialPrices_YN = Me.m_SendSpecialPrices_YN
            Me.m_OldPLU_TX = Me.m_PLU_TX
            Me.m_OldOverride_Desc_YN = Me.m_Override_Desc_YN
            Me.m_OldScale_Desc_TX = Me.m_Scale_Desc_TX
            Me.m_OldWrapped_Tare_Wght_NR = Me.m_Wrapped_Tare_Wght_NR
            Me.m_OldUnwrapped_Tare_Wght_NR = Me.m_Unwrapped_Tare_Wght_NR
            Me.m_OldIngredients_TX = Me.m_Ingredients_TX
            Me.m_OldIngredients_ID = Me.m_Ingredients_ID
            Me.m_OldShelf_Life_TX = Me.m_Shelf_Life_TX
            Me.m_OldProduct_Life_TX = Me.m_Product_Life_TX
            Me.m_OldDept_Num_ID = Me.m_Dept_Num_ID
            Me.m_OldTarget_Margin_NR = Me.m_Target_Margin_NR
            Me.m_OldLabel_Format_TX = Me.m_Label_Format_TX
            Me.m_OldForce_Tare_YN = Me.m_Force_Tare_YN
            Me.m_OldTax_Category_Code_ID = Me.m_Tax_Category_Code_ID
            Me.m_OldRef_Tax_CD = Me.m_Ref_Tax_CD
            Me.m_OldPriceChange_DT = Me.m_PriceChange_DT
            Me.m_OldForce_Shelf_Life_YN = Me.m_Force_Shelf_Life_YN
            ' Last snapshot copy. Because of the guard above, a second BeginEdit after some edits
            ' does not overwrite this snapshot with the edited values.
            Me.m_OldForce_Product_Life_YN = Me.m_Force_Product_Life_YN
        End If
        ' Set on every call, including repeated ones. CancelEdit is the place shown that sets it
        ' back to False.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Undoes the current edit and, for an unsaved new item, takes it out of its parent list.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without a prior BeginEdit there is no snapshot, so the field values are left as they
        ' are.
        If Me.m_Editing Then
            ' Values are restored by writing the backing fields directly, so the setters' change
            ' checks are skipped and no NotifyPropertyChanged is raised from here. Selected and
            ' DtoGUID are not part of the snapshot and keep their current values.
            Me.m_Item_ID = Me.m_OldItem_ID
            ' Restores run from Old to current with no comparison, so fields that were never
            ' edited are also rewritten, each with the value it already holds.
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_Desc_TX = Me.m_OldDesc_TX
            Me.m_Dept_ID = Me.m_OldDept_ID
            Me.m_Category_ID = Me.m_OldCategory_ID
            Me.m_Sub_Category_ID = Me.m_OldSub_Category_ID
            Me.m_Style_TX = Me.m_OldStyle_TX
            Me.m_Size_TX = Me.m_OldSize_TX
            Me.m_Color_ID = Me.m_OldColor_ID
            Me.m_Mfg_ID = Me.m_OldMfg_ID
            Me.m_Ref_Item_CD = Me.m_OldRef_Item_CD
            Me.m_Image_Url_TX = Me.m_OldImage_Url_TX
            Me.m_Tax_YN = Me.m_OldTax_YN
            Me.m_Fract_YN = Me.m_OldFract_YN
            Me.m_Prompt_For_Price_YN = Me.m_OldPrompt_For_Price_YN
            Me.m_POS_Discountable_YN = Me.m_OldPOS_Discountable_YN
            Me.m_Variable_Weight_YN = Me.m_OldVariable_Weight_YN
            Me.m_Food_Stamps_YN = Me.m_OldFood_Stamps_YN
            Me.m_Rain_Check_YN = Me.m_OldRain_Check_YN
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_UPC_TX = Me.m_OldUPC_TX
            ' The price rolls back to its BeginEdit value while OriginalAmnt_NR is left alone.
            ' Amnt_NR and OriginalAmnt_NR can therefore differ after a cancel if an accept ran
            ' during the edit.
            Me.m_Amnt_NR = Me.m_OldAmnt_NR
            Me.m_Ref_Price_CD = Me.m_OldRef_Price_CD
            Me.m_Color = Me.m_OldColor
            Me.m_ItemType = Me.m_OldItemType
            Me.m_Dept = Me.m_OldDept
            Me.m_Category = Me.m_OldCategory
            Me.m_Sub_Category = Me.m_OldSub_Category
            Me.m_Start_Time_DT = Me.m_OldStart_Time_DT
            ' The pending price rolls back together with the current price, so Difference on its
            ' next read gives the same result it gave at BeginEdit.
            Me.m_NewPrice = Me.m_OldNewPrice
            Me.m_NewFormula = Me.m_OldNewFormula
            Me.m_NewFormulaCustGroup_ID = Me.m_OldNewFormulaCustGroup_ID
            Me.m_PriceStore = Me.m_OldPriceStore
            Me.m_Custom = Me.m_OldCustom
            Me.m_Ref_Custom_ID = Me.m_OldRef_Custom_ID
            Me.m_Ref_Unit_CD = Me.m_OldRef_Unit_CD
            Me.m_Unit_Name_TX = Me.m_OldUnit_Name_TX
            Me.m_Vendor_Name_TX = Me.m_OldVendor_Name_TX
            Me.m_Mfg_Type_Name_TX = Me.m_OldMfg_Type_Name_TX
            Me.m_Mfg_Type_CD = Me.m_OldMfg_Type_CD
            Me.m_Deposit_Item_ID = Me.m_OldDeposit_Item_ID
            Me.m_Tax1_ID = Me.m_OldTax1_ID
            Me.m_Tax2_ID = Me.m_OldTax2_ID
            Me.m_Tax3_ID = Me.m_OldTax3_ID
            Me.m_Tax4_ID = Me.m_OldTax4_ID
            Me.m_Tax5_ID = Me.m_OldTax5_ID
            Me.m_Tax6_ID = Me.m_OldTax6_ID
            Me.m_Deposit_Item_Name_TX = Me.m_OldDeposit_Item_Name_TX
            Me.m_Cost_NR = Me.m_OldCost_NR
            Me.m_Inventory_Qty_NR = Me.m_OldInventory_Qty_NR
            Me.m_Discontinued_YN = Me.m_OldDiscontinued_YN
            Me.m_TransmitToScale_YN = Me.m_OldTransmitToScale_YN
            Me.m_DeleteFromScale_YN = Me.m_OldDeleteFromScale_YN
            Me.m_CalculateQtyFromPrice_YN = Me.m_OldCalculateQtyFromPrice_YN
            Me.m_SendSpecialPrices_YN = Me.m_OldSendSpecialPrices_YN
            Me.m_PLU_TX = Me.m_OldPLU_TX
            Me.m_Override_Desc_YN = Me.m_OldOverride_Desc_YN
            Me.m_Scale_Desc_TX = Me.m_OldScale_Desc_TX
            Me.m_Wrapped_Tare_Wght_NR = Me.m_OldWrapped_Tare_Wght_NR
            Me.m_Unwrapped_Tare_Wght_NR = Me.m_OldUnwrapped_Tare_Wght_NR
            Me.m_Ingredients_TX = Me.m_OldIngredients_TX
            Me.m_Ingredients_ID = Me.m_OldIngredients_ID
            Me.m_Shelf_Life_TX = Me.m_OldShelf_Life_TX
            Me.m_Product_Life_TX = Me.m_OldProduct_Life_TX
            Me.m_Dept_Num_ID = Me.m_OldDept_Num_ID
            Me.m_Target_Margin_NR = Me.m_OldTarget_Margin_NR
            Me.m_Label_Format_TX = Me.m_OldLabel_Format_TX
            Me.m_Force_Tare_YN = Me.m_OldForce_Tare_YN
            Me.m_Tax_Category_Code_ID = Me.m_OldTax_Category_Code_ID
            Me.m_Ref_Tax_CD = Me.m_OldRef_Tax_CD
            Me.m_PriceChange_DT = Me.m_OldPriceChange_DT
            Me.m_Force_Shelf_Life_YN = Me.m_OldForce_Shelf_Life_YN
            ' Last restore line. Force_Product_Life_YN returns to its snapshot value like every
            ' field above.
            Me.m_Force_Product_Life_YN = Me.m_OldForce_Product_Life_YN
        End If


        ' Outside the restore block on purpose: a new item is removed from its list even when no
        ' edit was started. Both operands are safe to evaluate, so the non-short-circuit And
        ' changes nothing here.
        If Me.m_NewObject And Me.m_ParentList IsNot Nothing Then
            ' Must run before m_Editing is cleared, because it depends on ParentList still
            ' pointing at the list that holds the item.
            Me.m_ParentList.Remove(Me)
        End If

        ' Cleared in every case, so the next BeginEdit takes a fresh snapshot.
        Me.m_Editing = False
    End Sub

    ''' <summary>
    ''' Identity of the object in transfer. It is copied to and from the transfer object, replaced
    ''' with a new value by GetClone and never restored by CancelEdit.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Plain get/set with no change check or notification.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            ' Returns the stored Guid. It is not derived from Item_ID, so two objects with the
            ' same Item_ID can carry different DtoGUIDs, as a clone and its source do.
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            ' Stored without checks. LoadDataFromDto and GetClone both write the identity through
            ' this setter.
            m_DtoGUID = value
        End Set
    End Property


    ''' <summary>
    ''' Backing field for the key returned by PkId.
    ''' </summary>
    Private m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Item key. PkId returns this value, so changing it changes the object's key.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            ' Checking HasValue first keeps the getter from reading .Value on an empty Nullable,
            ' which would throw InvalidOperationException. When a value is present, the result
            ' equals the stored one.
            If Not m_Item_ID.HasValue Then
                ' An absent id comes back as Nothing, and PkId passes that on as the object's key.
                Return Nothing
            Else
                ' Rebuilds a Nullable from the stored Decimal. CType from Decimal to Decimal keeps
                ' both value and scale, so the result equals the field. For example, a stored 5.0
                ' is returned as 5.0.
                Return New System.Nullable(Of Decimal)(CType(m_Item_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Set-only-on-change rule shared by all Nullable properties. Nothing to value, value
            ' to Nothing, and value to a different value are each stored and raise
            ' NotifyPropertyChanged. Nothing to Nothing and equal to equal leave the field alone
            ' and raise nothing.
            If value.HasValue And Not m_Item_ID.HasValue Then
                ' First branch: the field was empty and a value arrives. For example, Nothing to
                ' 12 is always stored.
                m_Item_ID = value
                ' Raised after the field is written, so a handler that reads Item_ID or PkId
                ' inside the notification already sees the new key.
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                ' Clearing a key that was set. The field becomes Nothing and PkId returns Nothing
                ' after this.
                m_Item_ID = value
                ' The notification name is a string literal equal to the property name. Renaming
                ' the property means changing this literal too, or listeners keep receiving the
                ' old name.
                NotifyPropertyChanged("Item_ID")
            ElseIf (value.HasValue And m_Item_ID.HasValue) AndAlso Not value.Equals(m_Item_ID) Then
                ' Decimal equality compares numeric value and ignores scale. Assigning 5.00 over a
                ' stored 5.0 is treated as no change, so the field keeps 5.0 and raises nothing.
                m_Item_ID = value
                ' Third branch: both values present and numerically different, for example 12 to
                ' 13. Equal values such as 12 and 12.0 fall through every branch and are not
                ' stored.
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the item name.
    ''' </summary>
    Private m_Name_TX As String
    ''' <summary>
    ''' Item name as free text.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            ' Returns the field as stored, which can be Nothing or "" when empty. Callers that
            ' need a single empty form must normalise the value themselves.
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Set-only-on-change rule shared by all String properties. Nothing and "" both count
            ' as empty, so switching between them stores nothing and raises nothing. Going from
            ' empty to text, or from text to empty, is stored and raises NotifyPropertyChanged.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                ' Empty to text, for example Nothing to "Milk", is always stored and announced.
                m_Name_TX = value
                ' Raised after the write, so handlers that read Name_TX inside the notification
                ' see the new text.
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                ' Stores the incoming empty value as given, so the field can end up holding either
                ' Nothing or "" depending on what was assigned.
                m_Name_TX = value
                ' Text to empty is stored and announced. A later assignment of the other empty
                ' form is then ignored by the setter.
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Name_TX)) AndAlso Not value.Equals(m_Name_TX) Then
                ' Reached only when value is not empty, because AndAlso stops first. That is why
                ' value.Equals cannot be called on Nothing here. String.Equals is ordinal and
                ' case-sensitive, so "Milk" over "milk" counts as a change.
                m_Name_TX = value
                ' Text to different text, for example "Milk" to "Milk 2L". Assigning "Milk" over
                ' "Milk" again matches ordinally, and nothing happens.
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Desc_TX. It is written by the setter, the positional constructor and
    ''' CancelEdit, and copied by both snapshot blocks.
    ''' </summary>
    Private m_Desc_TX As String
    ''' <summary>
    ''' Description as free text, with the same Nothing and "" behaviour as Name_TX. The getter
    ''' returns whichever empty form was stored.
    ''' </summary>
    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal value As String)
            ' Same empty and change rules as Name_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Desc_TX) Then
                ' Empty to text is stored and announced under the name "Desc_TX".
                m_Desc_TX = value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(value) Then
                ' Text to empty stores whichever empty form arrived, Nothing or "".
                m_Desc_TX = value
                NotifyPropertyChanged("Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Desc_TX)) AndAlso Not value.Equals(m_Desc_TX) Then
                ' Different non-empty text, compared ordinally. For example, "Fresh" over "fresh"
                ' is stored because letter case differs.
                m_Desc_TX = value
                NotifyPropertyChanged("Desc_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the department id. It is independent of the Dept text field and of
    ''' Dept_Num_ID, and no code here keeps the three in step.
    ''' </summary>
    Private m_Dept_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Department id. The getter returns Nothing when the field is empty and an equal value
    ''' otherwise.
    ''' </summary>
    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Dept_ID.HasValue Then
                ' An empty field gives an empty result. No default id is substituted.
                Return Nothing
            Else
                ' A present value is returned unchanged in both number and scale.
                Return New System.Nullable(Of Decimal)(CType(m_Dept_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable change rule as Item_ID. A department id of 0 is a value, so it is
            ' different from Nothing.
            If value.HasValue And Not m_Dept_ID.HasValue Then
                ' Nothing to a value, for example Nothing to 0, counts as a change because
                ' HasValue differs between the two.
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not value.HasValue Then
                m_Dept_ID = value
                ' Value to Nothing clears the id and announces the change.
                NotifyPropertyChanged("Dept_ID")
            ElseIf (value.HasValue And m_Dept_ID.HasValue) AndAlso Not value.Equals(m_Dept_ID) Then
                m_Dept_ID = value
                ' Two present ids that differ numerically, for example 3 to 4. Assigning 4.00 over
                ' 4 is skipped.
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the category id. It is independent of the Category text field.
    ''' </summary>
    Private m_Category_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Category id, using the same three-branch Nullable change rule as Item_ID.
    ''' </summary>
    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Category_ID.HasValue Then
                ' An empty field gives Nothing, never a default id.
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Category_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' The same three tests as Item_ID: empty to value, value to empty, or two different
            ' values. Any other pair leaves the field and raises nothing.
            If value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not value.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf (value.HasValue And m_Category_ID.HasValue) AndAlso Not value.Equals(m_Category_ID) Then
                ' Stored only when the two present values differ numerically.
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the sub-category id. It is separate from the Sub_Category text.
    ''' </summary>
    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Sub-category id, with the same Nullable rule as Item_ID.
    ''' </summary>
    Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Sub_Category_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Nothing over Nothing meets none of the three branches, so the setter does nothing
            ' and raises nothing.
            If value.HasValue And Not m_Sub_Category_ID.HasValue Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not value.HasValue Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (value.HasValue And m_Sub_Category_ID.HasValue) AndAlso Not value.Equals(m_Sub_Category_ID) Then
                m_Sub_Category_ID = value
                ' The notification name matches the property name exactly, as it does for every
                ' setter in the class.
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the style text.
    ''' </summary>
    Private m_Style_TX As String
    ''' <summary>
    ''' Style as free text. Comparison is by exact characters.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            ' Returns the stored style text unchanged, including any surrounding spaces.
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            ' Empty to text is stored and announced.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
                m_Style_TX = value
                ' Text to empty stores the given empty form and announces the change.
                NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Style_TX)) AndAlso Not value.Equals(m_Style_TX) Then
                m_Style_TX = value
                ' Reached for two different non-empty texts. A difference in letter case alone is
                ' enough.
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Size_TX.
    ''' </summary>
    Private m_Size_TX As String
    ''' <summary>
    ''' Size as free text, compared by exact characters like Style_TX.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            ' Returns the stored size text as it was set.
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            ' Same empty and change rules as Name_TX. Size text such as "12" and "12 " differ by
            ' the trailing space and count as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Size_TX)) AndAlso Not value.Equals(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the color id. It is separate from the Color text field, and no code here
    ''' keeps the two in step.
    ''' </summary>
    Private m_Color_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Color id, with the same Nullable rule as Item_ID.
    ''' </summary>
    Public Property Color_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Color_ID.HasValue Then
                Return Nothing
            Else
                ' A present value is returned with its scale kept.
                Return New System.Nullable(Of Decimal)(CType(m_Color_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Empty to value, for example Nothing to 7, is stored and announced.
            If value.HasValue And Not m_Color_ID.HasValue Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID.HasValue And Not value.HasValue Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf (value.HasValue And m_Color_ID.HasValue) AndAlso Not value.Equals(m_Color_ID) Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Mfg_ID. No code here links it to Mfg_Type_CD or Mfg_Type_Name_TX.
    ''' </summary>
    Private m_Mfg_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Same Nullable rule as Item_ID. A value of 0 counts as present.
    ''' </summary>
    Public Property Mfg_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Mfg_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Mfg_ID.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not value.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf (value.HasValue And m_Mfg_ID.HasValue) AndAlso Not value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the item code text.
    ''' </summary>
    Private m_Ref_Item_CD As String
    ''' <summary>
    ''' Item code kept as text. Leading zeros and letter case are part of the value.
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            ' Returns the code as stored, with its leading zeros and letter case.
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            ' Same string rule as Name_TX. "0123" over "123" counts as a change because strings
            ' are compared character by character.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                ' Empty to code is stored and announced.
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ref_Item_CD)) AndAlso Not value.Equals(m_Ref_Item_CD) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Image_Url_TX.
    ''' </summary>
    Private m_Image_Url_TX As String
    ''' <summary>
    ''' The text is stored as given. The setter does not check its form or whether it can be
    ''' reached.
    ''' </summary>
    Public Property Image_Url_TX() As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(ByVal value As String)
            ' Same string rule as Name_TX: empty to text is stored and announced.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Image_Url_TX) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(m_Image_Url_TX) And String.IsNullOrEmpty(value) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Image_Url_TX)) AndAlso Not value.Equals(m_Image_Url_TX) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the Y/N flag. The setter stores any text and does not limit the value to
    ''' one letter.
    ''' </summary>
    Private m_Tax_YN As String
    ''' <summary>
    ''' Flag kept as a string. "y" and "Y" are different values to the setter because the comparison
    ''' is ordinal.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            ' Returns whatever string was stored. No mapping to Boolean happens here, so callers
            ' compare the text themselves.
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            ' Same empty and change rules as Name_TX. An empty flag and a Nothing flag are treated
            ' alike and do not trigger a change between each other.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_YN) Then
                ' Empty to a flag value, for example Nothing to "Y", is stored and announced.
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(value) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Tax_YN)) AndAlso Not value.Equals(m_Tax_YN) Then
                ' A flag change such as "N" to "Y" is stored. "Y" over "Y" changes nothing.
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Fract_YN, stored as text like the other _YN fields.
    ''' </summary>
    Private m_Fract_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN. Any text is accepted, not only single letters.
    ''' </summary>
    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fract_YN) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(m_Fract_YN) And String.IsNullOrEmpty(value) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Fract_YN)) AndAlso Not value.Equals(m_Fract_YN) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Prompt_For_Price_YN, text like the other _YN flags.
    ''' </summary>
    Private m_Prompt_For_Price_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN. "y" and "Y" are different values here.
    ''' </summary>
    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) And String.IsNullOrEmpty(value) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Prompt_For_Price_YN)) AndAlso Not value.Equals(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for POS_Discountable_YN.
    ''' </summary>
    Private m_POS_Discountable_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN. Nothing and "" count as the same empty flag.
    ''' </summary>
    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(value) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_POS_Discountable_YN)) AndAlso Not value.Equals(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Variable_Weight_YN.
    ''' </summary>
    Private m_Variable_Weight_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN. The setter does not check the flag against any other field.
    ''' </summary>
    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(m_Variable_Weight_YN) And String.IsNullOrEmpty(value) Then
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Variable_Weight_YN)) AndAlso Not value.Equals(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Food_Stamps_YN.
    ''' </summary>
    Private m_Food_Stamps_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN.
    ''' </summary>
    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(value) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Food_Stamps_YN)) AndAlso Not value.Equals(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Rain_Check_YN.
    ''' </summary>
    Private m_Rain_Check_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN. Its value is copied by both snapshots, the transfer object and
    ''' the clone, like every backing field.
    ''' </summary>
    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Rain_Check_YN) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(m_Rain_Check_YN) And String.IsNullOrEmpty(value) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Rain_Check_YN)) AndAlso Not value.Equals(m_Rain_Check_YN) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Creat_BY. It is a plain string and nothing here fills it automatically.
    ''' </summary>
    Private m_Creat_BY As String
    ''' <summary>
    ''' Same string rule as Name_TX. The setter does not check the text against any list of users.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the creation date.
    ''' </summary>
    Private m_Creat_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Creation date. The getter returns Nothing when no date is stored.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            ' An empty date gives Nothing. No default date is substituted.
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                ' Rebuilds the Nullable from the stored Date, so ticks and Kind are returned as
                ' stored.
                Return New System.Nullable(Of Date)(CType(m_Creat_DT.Value, Date))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            ' Same Nullable change rule as Item_ID. Date equality compares ticks only and ignores
            ' Kind, so the same clock value with a different Kind is treated as no change and is
            ' not stored.
            If value.HasValue And Not m_Creat_DT.HasValue Then
                ' Empty to date is stored and announced, whatever the Kind of the incoming value.
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (value.HasValue And m_Creat_DT.HasValue) AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Mod_BY. No code here updates it when other properties change.
    ''' </summary>
    Private m_Mod_BY As String
    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the modification date.
    ''' </summary>
    Private m_Mod_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Modification date. No setter in this class touches it, so it changes only when a caller
    ''' assigns it.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(CType(m_Mod_DT.Value, Date))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            ' Same Nullable Date rule as Creat_DT.
            If value.HasValue And Not m_Mod_DT.HasValue Then
                ' Empty to date is stored and announced.
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (value.HasValue And m_Mod_DT.HasValue) AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Activ_YN.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the UPC text.
    ''' </summary>
    Private m_UPC_TX As String
    ''' <summary>
    ''' UPC kept as text. The setter does not check length or digits, and leading zeros are kept.
    ''' </summary>
    Public Property UPC_TX() As String
        Get
            ' Returns the UPC text exactly as stored, with its leading zeros.
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            ' Same string rule as Name_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then
                ' Empty to code is stored. For example, Nothing to "012345678905" is announced
                ' under "UPC_TX".
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(value) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_UPC_TX)) AndAlso Not value.Equals(m_UPC_TX) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Current price. Difference reads it through the property, not this field.
    ''' </summary>
    Private m_Amnt_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Current price, the left side of Difference. Setting it raises a notification for Amnt_NR
    ''' only.
    ''' </summary>
    Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            ' An empty price gives Nothing, which is also what makes Difference fall back to 0.
            If Not m_Amnt_NR.HasValue Then
                Return Nothing
            Else
                ' A present price is returned with its scale. For example, a stored 2.50 reads
                ' back as 2.50, not 2.5.
                Return New System.Nullable(Of Decimal)(CType(m_Amnt_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable Decimal rule as Item_ID. A price of 0 is a value. Clearing it to
            ' Nothing makes Difference return 0.
            If value.HasValue And Not m_Amnt_NR.HasValue Then
                ' Empty to price, for example Nothing to 0, is a change. A zero price is a real
                ' value here.
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And Not value.HasValue Then
                m_Amnt_NR = value
                ' Clearing the price is stored and announced. Difference then returns 0 on its
                ' next read.
                NotifyPropertyChanged("Amnt_NR")
            ElseIf (value.HasValue And m_Amnt_NR.HasValue) AndAlso Not value.Equals(m_Amnt_NR) Then
                ' Scale is ignored in the equality test. Assigning 2.50 over 2.5 is no change, and
                ' the stored value keeps its old scale.
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Ref_Price_CD, a code held as text.
    ''' </summary>
    Private m_Ref_Price_CD As String
    ''' <summary>
    ''' Same string rule as Name_TX. Codes compare by exact characters.
    ''' </summary>
    Public Property Ref_Price_CD() As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Price_CD) Then
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Price_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ref_Price_CD)) AndAlso Not value.Equals(m_Ref_Price_CD) Then
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the color text. It is separate from Color_ID.
    ''' </summary>
    Private m_Color As String
    ''' <summary>
    ''' Same string rule as Name_TX. Setting this does not change Color_ID.
    ''' </summary>
    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color) Then
                m_Color = value
                NotifyPropertyChanged("Color")
            ElseIf Not String.IsNullOrEmpty(m_Color) And String.IsNullOrEmpty(value) Then
                m_Color = value
                NotifyPropertyChanged("Color")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Color)) AndAlso Not value.Equals(m_Color) Then
                m_Color = value
                NotifyPropertyChanged("Color")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for ItemType.
    ''' </summary>
    Private m_ItemType As String
    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property ItemType() As String
        Get
            Return m_ItemType
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ItemType) Then
                m_ItemType = value
                NotifyPropertyChanged("ItemType")
            ElseIf Not String.IsNullOrEmpty(m_ItemType) And String.IsNullOrEmpty(value) Then
                m_ItemType = value
                NotifyPropertyChanged("ItemType")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_ItemType)) AndAlso Not value.Equals(m_ItemType) Then
                m_ItemType = value
                NotifyPropertyChanged("ItemType")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the department text. It is separate from Dept_ID and Dept_Num_ID.
    ''' </summary>
    Private m_Dept As String
    ''' <summary>
    ''' Same string rule as Name_TX. Setting Dept does not change Dept_ID.
    ''' </summary>
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Dept)) AndAlso Not value.Equals(m_Dept) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the category text. It is separate from Category_ID.
    ''' </summary>
    Private m_Category As String
    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(value) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Category)) AndAlso Not value.Equals(m_Category) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the sub-category text. It is separate from Sub_Category_ID.
    ''' </summary>
    Private m_Sub_Category As String
    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Sub_Category() As String
        Get
            Return m_Sub_Category
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sub_Category) Then
                m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            ElseIf Not String.IsNullOrEmpty(m_Sub_Category) And String.IsNullOrEmpty(value) Then
                m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Sub_Category)) AndAlso Not value.Equals(m_Sub_Category) Then
                m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the start time of the change.
    ''' </summary>
    Private m_Start_Time_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Start time of the change. The setter does not compare it with PriceChange_DT or with the
    ''' clock.
    ''' </summary>
    Public Property Start_Time_DT() As System.Nullable(Of Date)
        Get
            If Not m_Start_Time_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(CType(m_Start_Time_DT.Value, Date))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            ' Same Nullable Date rule as Creat_DT.
            If value.HasValue And Not m_Start_Time_DT.HasValue Then
                ' Empty to a time is stored and announced.
                m_Start_Time_DT = value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf m_Start_Time_DT.HasValue And Not value.HasValue Then
                m_Start_Time_DT = value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf (value.HasValue And m_Start_Time_DT.HasValue) AndAlso Not value.Equals(m_Start_Time_DT) Then
                m_Start_Time_DT = value
                NotifyPropertyChanged("Start_Time_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Pending price, the right side of Difference.
    ''' </summary>
    Private m_NewPrice As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Pending price. Setting it raises a notification for NewPrice only, not for Difference.
    ''' </summary>
    Public Property NewPrice() As System.Nullable(Of Decimal)
        Get
            ' An empty pending price gives Nothing, and Difference then returns 0.
            If Not m_NewPrice.HasValue Then
                Return Nothing
            Else
                ' A present pending price is returned with its scale kept.
                Return New System.Nullable(Of Decimal)(CType(m_NewPrice.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable Decimal rule as Amnt_NR. A new price of 0 is a value and gives
            ' Difference equal to the full current price. For example, 4.99 minus 0 is 4.99.
            If value.HasValue And Not m_NewPrice.HasValue Then
                ' Empty to a pending price, for example Nothing to 3.49, is stored. Difference
                ' becomes Amnt_NR minus 3.49 on its next read when Amnt_NR is present.
                m_NewPrice = value
                NotifyPropertyChanged("NewPrice")
            ElseIf m_NewPrice.HasValue And Not value.HasValue Then
                m_NewPrice = value
                ' Clearing the pending price is stored and announced. Difference returns 0
                ' afterwards.
                NotifyPropertyChanged("NewPrice")
            ElseIf (value.HasValue And m_NewPrice.HasValue) AndAlso Not value.Equals(m_NewPrice) Then
                ' Numerically equal values, such as 3.490 over 3.49, count as no change.
                m_NewPrice = value
                NotifyPropertyChanged("NewPrice")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the pending formula text.
    ''' </summary>
    Private m_NewFormula As String
    ''' <summary>
    ''' Pending formula text. The setter does not compare it with NewPrice or compute anything from
    ''' it.
    ''' </summary>
    Public Property NewFormula() As String
        Get
            Return m_NewFormula
        End Get
        Set(ByVal value As String)
            ' Same string rule as Name_TX. The text is stored as given and is not parsed here.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_NewFormula) Then
                ' Empty to formula text is stored and announced.
                m_NewFormula = value
                NotifyPropertyChanged("NewFormula")
            ElseIf Not String.IsNullOrEmpty(m_NewFormula) And String.IsNullOrEmpty(value) Then
                m_NewFormula = value
                NotifyPropertyChanged("NewFormula")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_NewFormula)) AndAlso Not value.Equals(m_NewFormula) Then
                m_NewFormula = value
                NotifyPropertyChanged("NewFormula")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the customer group id of the pending formula.
    ''' </summary>
    Private m_NewFormulaCustGroup_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Customer group id for the pending formula. No code here checks it against NewFormula.
    ''' </summary>
    Public Property NewFormulaCustGroup_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_NewFormulaCustGroup_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_NewFormulaCustGroup_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable rule as Item_ID.
            If value.HasValue And Not m_NewFormulaCustGroup_ID.HasValue Then
                ' Empty to id is stored and announced.
                m_NewFormulaCustGroup_ID = value
                NotifyPropertyChanged("NewFormulaCustGroup_ID")
            ElseIf m_NewFormulaCustGroup_ID.HasValue And Not value.HasValue Then
                m_NewFormulaCustGroup_ID = value
                NotifyPropertyChanged("NewFormulaCustGroup_ID")
            ElseIf (value.HasValue And m_NewFormulaCustGroup_ID.HasValue) AndAlso Not value.Equals(m_NewFormulaCustGroup_ID) Then
                m_NewFormulaCustGroup_ID = value
                NotifyPropertyChanged("NewFormulaCustGroup_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the store price value.
    ''' </summary>
    Private m_PriceStore As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Store price value. It is not used by Difference, which reads only Amnt_NR and NewPrice.
    ''' </summary>
    Public Property PriceStore() As System.Nullable(Of Decimal)
        Get
            If Not m_PriceStore.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_PriceStore.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable Decimal rule as Amnt_NR, including the scale-insensitive equality.
            If value.HasValue And Not m_PriceStore.HasValue Then
                ' Empty to value is stored and announced.
                m_PriceStore = value
                NotifyPropertyChanged("PriceStore")
            ElseIf m_PriceStore.HasValue And Not value.HasValue Then
                m_PriceStore = value
                NotifyPropertyChanged("PriceStore")
            ElseIf (value.HasValue And m_PriceStore.HasValue) AndAlso Not value.Equals(m_PriceStore) Then
                m_PriceStore = value
                NotifyPropertyChanged("PriceStore")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the custom text.
    ''' </summary>
    Private m_Custom As String
    ''' <summary>
    ''' Free text. It is stored as given and compared ordinally.
    ''' </summary>
    Public Property Custom() As String
        Get
            Return m_Custom
        End Get
        Set(ByVal value As String)
            ' Same string rule as Name_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Custom) Then
                m_Custom = value
                NotifyPropertyChanged("Custom")
            ElseIf Not String.IsNullOrEmpty(m_Custom) And String.IsNullOrEmpty(value) Then
                m_Custom = value
                NotifyPropertyChanged("Custom")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Custom)) AndAlso Not value.Equals(m_Custom) Then
                m_Custom = value
                NotifyPropertyChanged("Custom")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the reference id.
    ''' </summary>
    Private m_Ref_Custom_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Reference id. No code here links it to the Custom text.
    ''' </summary>
    Public Property Ref_Custom_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Ref_Custom_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Ref_Custom_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable rule as Item_ID.
            If value.HasValue And Not m_Ref_Custom_ID.HasValue Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf m_Ref_Custom_ID.HasValue And Not value.HasValue Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf (value.HasValue And m_Ref_Custom_ID.HasValue) AndAlso Not value.Equals(m_Ref_Custom_ID) Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Numeric code stored as Decimal, unlike the string *_CD fields.
    ''' </summary>
    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Unit code as a Nullable Decimal, so 0 is a present code and Nothing means none.
    ''' </summary>
    Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)
        Get
            If Not m_Ref_Unit_CD.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Ref_Unit_CD.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable rule as Item_ID.
            If value.HasValue And Not m_Ref_Unit_CD.HasValue Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue And Not value.HasValue Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf (value.HasValue And m_Ref_Unit_CD.HasValue) AndAlso Not value.Equals(m_Ref_Unit_CD) Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the unit name. No code here links it to Ref_Unit_CD.
    ''' </summary>
    Private m_Unit_Name_TX As String
    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Unit_Name_TX)) AndAlso Not value.Equals(m_Unit_Name_TX) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Vendor_Name_TX.
    ''' </summary>
    Private m_Vendor_Name_TX As String
    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Name_TX)) AndAlso Not value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Mfg_Type_Name_TX. It is separate from Mfg_Type_CD.
    ''' </summary>
    Private m_Mfg_Type_Name_TX As String
    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Mfg_Type_Name_TX() As String
        Get
            Return m_Mfg_Type_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mfg_Type_Name_TX) Then
                m_Mfg_Type_Name_TX = value
                NotifyPropertyChanged("Mfg_Type_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Mfg_Type_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Mfg_Type_Name_TX = value
                NotifyPropertyChanged("Mfg_Type_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Mfg_Type_Name_TX)) AndAlso Not value.Equals(m_Mfg_Type_Name_TX) Then
                m_Mfg_Type_Name_TX = value
                NotifyPropertyChanged("Mfg_Type_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Mfg_Type_CD, a numeric code held as Decimal.
    ''' </summary>
    Private m_Mfg_Type_CD As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Same Nullable rule as Item_ID.
    ''' </summary>
    Public Property Mfg_Type_CD() As System.Nullable(Of Decimal)
        Get
            If Not m_Mfg_Type_CD.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Mfg_Type_CD.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Mfg_Type_CD.HasValue Then
                m_Mfg_Type_CD = value
                NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf m_Mfg_Type_CD.HasValue And Not value.HasValue Then
                m_Mfg_Type_CD = value
                NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf (value.HasValue And m_Mfg_Type_CD.HasValue) AndAlso Not value.Equals(m_Mfg_Type_CD) Then
                m_Mfg_Type_CD = value
                NotifyPropertyChanged("Mfg_Type_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the deposit item id.
    ''' </summary>
    Private m_Deposit_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Id of a linked deposit item. Deposit_Item_Name_TX holds its name as separate text, and the
    ''' two are not kept in step by this class.
    ''' </summary>
    Public Property Deposit_Item_ID() As System.Nullable(Of Decimal)
        Get
            ' An empty id gives Nothing, whatever Deposit_Item_Name_TX holds.
            If Not m_Deposit_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Deposit_Item_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable rule as Item_ID. Setting this id does not update Deposit_Item_Name_TX.
            If value.HasValue And Not m_Deposit_Item_ID.HasValue Then
                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf m_Deposit_Item_ID.HasValue And Not value.HasValue Then
                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf (value.HasValue And m_Deposit_Item_ID.HasValue) AndAlso Not value.Equals(m_Deposit_Item_ID) Then
                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The six tax id slots are independent. Each has its own backing field, snapshot copies and
    ''' notification name.
    ''' </summary>
    Private m_Tax1_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' First tax slot. Its value is independent of Tax_YN, which is not read or written here.
    ''' </summary>
    Public Property Tax1_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Tax1_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Tax1_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable rule as Item_ID, applied to this slot alone.
            If value.HasValue And Not m_Tax1_ID.HasValue Then
                ' Empty to id is stored and announced as "Tax1_ID" only. The other five slots are
                ' untouched.
                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf m_Tax1_ID.HasValue And Not value.HasValue Then
                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf (value.HasValue And m_Tax1_ID.HasValue) AndAlso Not value.Equals(m_Tax1_ID) Then
                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Second tax slot, with the same rule as Tax1_ID.
    ''' </summary>
    Private m_Tax2_ID As System.Nullable(Of Decimal)
    Public Property Tax2_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Tax2_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Tax2_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Empty to id is stored and announced as "Tax2_ID".
            If value.HasValue And Not m_Tax2_ID.HasValue Then
                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf m_Tax2_ID.HasValue And Not value.HasValue Then
                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf (value.HasValue And m_Tax2_ID.HasValue) AndAlso Not value.Equals(m_Tax2_ID) Then
                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Third tax slot, with the same rule as Tax1_ID.
    ''' </summary>
    Private m_Tax3_ID As System.Nullable(Of Decimal)
    Public Property Tax3_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Tax3_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Tax3_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Empty to id is stored and announced as "Tax3_ID".
            If value.HasValue And Not m_Tax3_ID.HasValue Then
                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf m_Tax3_ID.HasValue And Not value.HasValue Then
                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf (value.HasValue And m_Tax3_ID.HasValue) AndAlso Not value.Equals(m_Tax3_ID) Then
                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Fourth tax slot, with the same rule as Tax1_ID.
    ''' </summary>
    Private m_Tax4_ID As System.Nullable(Of Decimal)
    Public Property Tax4_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Tax4_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Tax4_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Empty to id is stored and announced as "Tax4_ID".
            If value.HasValue And Not m_Tax4_ID.HasValue Then
                m_Tax4_ID = value
                NotifyPropertyChanged("Tax4_ID")
            ElseIf m_Tax4_ID.HasValue And Not value.HasValue Then
                m_Tax4_ID = value
                NotifyPropertyChanged("Tax4_ID")
            ElseIf (value.HasValue And m_Tax4_ID.HasValue) AndAlso Not value.Equals(m_Tax4_ID) Then
                m_Tax4_ID = value
                NotifyPropertyChanged("Tax4_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Fifth tax slot, with the same rule as Tax1_ID.
    ''' </summary>
    Private m_Tax5_ID As System.Nullable(Of Decimal)
    Public Property Tax5_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Tax5_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Tax5_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Empty to id is stored and announced as "Tax5_ID".
            If value.HasValue And Not m_Tax5_ID.HasValue Then
                m_Tax5_ID = value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf m_Tax5_ID.HasValue And Not value.HasValue Then
                m_Tax5_ID = value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf (value.HasValue And m_Tax5_ID.HasValue) AndAlso Not value.Equals(m_Tax5_ID) Then
                m_Tax5_ID = value
                NotifyPropertyChanged("Tax5_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Sixth tax slot, with the same rule as Tax1_ID.
    ''' </summary>
    Private m_Tax6_ID As System.Nullable(Of Decimal)
    Public Property Tax6_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Tax6_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Tax6_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Empty to id is stored and announced as "Tax6_ID".
            If value.HasValue And Not m_Tax6_ID.HasValue Then
                m_Tax6_ID = value
                NotifyPropertyChanged("Tax6_ID")
            ElseIf m_Tax6_ID.HasValue And Not value.HasValue Then
                m_Tax6_ID = value
                NotifyPropertyChanged("Tax6_ID")
            ElseIf (value.HasValue And m_Tax6_ID.HasValue) AndAlso Not value.Equals(m_Tax6_ID) Then
                m_Tax6_ID = value
                NotifyPropertyChanged("Tax6_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the deposit item name, held apart from Deposit_Item_ID.
    ''' </summary>
    Private m_Deposit_Item_Name_TX As String
    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Deposit_Item_Name_TX() As String
        Get
            Return m_Deposit_Item_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Deposit_Item_Name_TX) Then
                m_Deposit_Item_Name_TX = value
                NotifyPropertyChanged("Deposit_Item_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Deposit_Item_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Deposit_Item_Name_TX = value
                NotifyPropertyChanged("Deposit_Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Deposit_Item_Name_TX)) AndAlso Not value.Equals(m_Deposit_Item_Name_TX) Then
                m_Deposit_Item_Name_TX = value
                NotifyPropertyChanged("Deposit_Item_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the cost value.
    ''' </summary>
    Private m_Cost_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Cost value. Difference does not use it, and no margin is recomputed from it here.
    ''' </summary>
    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Cost_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable Decimal rule as Amnt_NR. No other property here is recomputed when
            ' cost changes.
            If value.HasValue And Not m_Cost_NR.HasValue Then
                ' Empty to cost, for example Nothing to 0, is stored as a present value.
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf m_Cost_NR.HasValue And Not value.HasValue Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf (value.HasValue And m_Cost_NR.HasValue) AndAlso Not value.Equals(m_Cost_NR) Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the on-hand quantity.
    ''' </summary>
    Private m_Inventory_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' On-hand quantity. The setter accepts any Decimal, including negatives.
    ''' </summary>
    Public Property Inventory_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Inventory_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Inventory_Qty_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable Decimal rule. A quantity of 0 is a value and is different from
            ' Nothing.
            If value.HasValue And Not m_Inventory_Qty_NR.HasValue Then
                ' Empty to quantity is stored and announced.
                m_Inventory_Qty_NR = value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf m_Inventory_Qty_NR.HasValue And Not value.HasValue Then
                m_Inventory_Qty_NR = value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf (value.HasValue And m_Inventory_Qty_NR.HasValue) AndAlso Not value.Equals(m_Inventory_Qty_NR) Then
                m_Inventory_Qty_NR = value
                NotifyPropertyChanged("Inventory_Qty_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Discontinued_YN.
    ''' </summary>
    Private m_Discontinued_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN.
    ''' </summary>
    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
                m_Discontinued_YN = value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(value) Then
                m_Discontinued_YN = value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Discontinued_YN)) AndAlso Not value.Equals(m_Discontinued_YN) Then
                m_Discontinued_YN = value
                NotifyPropertyChanged("Discontinued_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for TransmitToScale_YN.
    ''' </summary>
    Private m_TransmitToScale_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN. Setting it does not change DeleteFromScale_YN.
    ''' </summary>
    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(value) Then
                m_TransmitToScale_YN = value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_TransmitToScale_YN)) AndAlso Not value.Equals(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = value
                NotifyPropertyChanged("TransmitToScale_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for DeleteFromScale_YN.
    ''' </summary>
    Private m_DeleteFromScale_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN. It is independent of TransmitToScale_YN.
    ''' </summary>
    Public Property DeleteFromScale_YN() As String
        Get
            Return m_DeleteFromScale_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_DeleteFromScale_YN) Then
                m_DeleteFromScale_YN = value
                NotifyPropertyChanged("DeleteFromScale_YN")
            ElseIf Not String.IsNullOrEmpty(m_DeleteFromScale_YN) And String.IsNullOrEmpty(value) Then
                m_DeleteFromScale_YN = value
                NotifyPropertyChanged("DeleteFromScale_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_DeleteFromScale_YN)) AndAlso Not value.Equals(m_DeleteFromScale_YN) Then
                m_DeleteFromScale_YN = value
                NotifyPropertyChanged("DeleteFromScale_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for CalculateQtyFromPrice_YN.
    ''' </summary>
    Private m_CalculateQtyFromPrice_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN. No quantity is computed here from it.
    ''' </summary>
    Public Property CalculateQtyFromPrice_YN() As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) Then
                m_CalculateQtyFromPrice_YN = value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) And String.IsNullOrEmpty(value) Then
                m_CalculateQtyFromPrice_YN = value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN)) AndAlso Not value.Equals(m_CalculateQtyFromPrice_YN) Then
                m_CalculateQtyFromPrice_YN = value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for SendSpecialPrices_YN.
    ''' </summary>
    Private m_SendSpecialPrices_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN.
    ''' </summary>
    Public Property SendSpecialPrices_YN() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SendSpecialPrices_YN) Then
                m_SendSpecialPrices_YN = value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) And String.IsNullOrEmpty(value) Then
                m_SendSpecialPrices_YN = value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_SendSpecialPrices_YN)) AndAlso Not value.Equals(m_SendSpecialPrices_YN) Then
                m_SendSpecialPrices_YN = value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the PLU text.
    ''' </summary>
    Private m_PLU_TX As String
    ''' <summary>
    ''' PLU kept as text. Leading zeros are part of the value.
    ''' </summary>
    Public Property PLU_TX() As String
        Get
            ' Returns the PLU text as stored, with its leading zeros.
            Return m_PLU_TX
        End Get
        Set(ByVal value As String)
            ' Same string rule as Name_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_PLU_TX) Then
                ' Empty to PLU is stored. "0042" and "42" differ, so switching between them is
                ' announced.
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(value) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_PLU_TX)) AndAlso Not value.Equals(m_PLU_TX) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Override_Desc_YN.
    ''' </summary>
    Private m_Override_Desc_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN. Setting it does not copy Desc_TX into Scale_Desc_TX.
    ''' </summary>
    Public Property Override_Desc_YN() As String
        Get
            Return m_Override_Desc_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Override_Desc_YN) Then
                m_Override_Desc_YN = value
                NotifyPropertyChanged("Override_Desc_YN")
            ElseIf Not String.IsNullOrEmpty(m_Override_Desc_YN) And String.IsNullOrEmpty(value) Then
                m_Override_Desc_YN = value
                NotifyPropertyChanged("Override_Desc_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Override_Desc_YN)) AndAlso Not value.Equals(m_Override_Desc_YN) Then
                m_Override_Desc_YN = value
                NotifyPropertyChanged("Override_Desc_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Scale_Desc_TX, held apart from Desc_TX.
    ''' </summary>
    Private m_Scale_Desc_TX As String
    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Scale_Desc_TX() As String
        Get
            Return m_Scale_Desc_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Scale_Desc_TX) Then
                m_Scale_Desc_TX = value
                NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Scale_Desc_TX) And String.IsNullOrEmpty(value) Then
                m_Scale_Desc_TX = value
                NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Scale_Desc_TX)) AndAlso Not value.Equals(m_Scale_Desc_TX) Then
                m_Scale_Desc_TX = value
                NotifyPropertyChanged("Scale_Desc_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the wrapped tare weight.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Wrapped tare weight, held apart from the unwrapped value.
    ''' </summary>
    Public Property Wrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Wrapped_Tare_Wght_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Wrapped_Tare_Wght_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable Decimal rule as Amnt_NR.
            If value.HasValue And Not m_Wrapped_Tare_Wght_NR.HasValue Then
                ' Empty to weight is stored and announced.
                m_Wrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf m_Wrapped_Tare_Wght_NR.HasValue And Not value.HasValue Then
                m_Wrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf (value.HasValue And m_Wrapped_Tare_Wght_NR.HasValue) AndAlso Not value.Equals(m_Wrapped_Tare_Wght_NR) Then
                m_Wrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the unwrapped tare weight.
    ''' </summary>
    Private m_Unwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Unwrapped tare weight. It is independent of Wrapped_Tare_Wght_NR.
    ''' </summary>
    Public Property Unwrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Unwrapped_Tare_Wght_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Unwrapped_Tare_Wght_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable Decimal rule as Amnt_NR.
            If value.HasValue And Not m_Unwrapped_Tare_Wght_NR.HasValue Then
                ' Empty to weight is stored and announced.
                m_Unwrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf m_Unwrapped_Tare_Wght_NR.HasValue And Not value.HasValue Then
                m_Unwrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf (value.HasValue And m_Unwrapped_Tare_Wght_NR.HasValue) AndAlso Not value.Equals(m_Unwrapped_Tare_Wght_NR) Then
                m_Unwrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the ingredients text. No code here links it to Ingredients_ID.
    ''' </summary>
    Private m_Ingredients_TX As String
    ''' <summary>
    ''' Same string rule as Name_TX. Long text is compared in full.
    ''' </summary>
    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ingredients_TX) Then
                m_Ingredients_TX = value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(value) Then
                m_Ingredients_TX = value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ingredients_TX)) AndAlso Not value.Equals(m_Ingredients_TX) Then
                m_Ingredients_TX = value
                NotifyPropertyChanged("Ingredients_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Ingredients_ID.
    ''' </summary>
    Private m_Ingredients_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Same Nullable rule as Item_ID.
    ''' </summary>
    Public Property Ingredients_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Ingredients_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Ingredients_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Ingredients_ID.HasValue Then
                m_Ingredients_ID = value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf m_Ingredients_ID.HasValue And Not value.HasValue Then
                m_Ingredients_ID = value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf (value.HasValue And m_Ingredients_ID.HasValue) AndAlso Not value.Equals(m_Ingredients_ID) Then
                m_Ingredients_ID = value
                NotifyPropertyChanged("Ingredients_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the shelf life text.
    ''' </summary>
    Private m_Shelf_Life_TX As String
    ''' <summary>
    ''' Same string rule as Name_TX. The text is not parsed as a number here.
    ''' </summary>
    Public Property Shelf_Life_TX() As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Shelf_Life_TX) Then
                m_Shelf_Life_TX = value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf Not String.IsNullOrEmpty(m_Shelf_Life_TX) And String.IsNullOrEmpty(value) Then
                m_Shelf_Life_TX = value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Shelf_Life_TX)) AndAlso Not value.Equals(m_Shelf_Life_TX) Then
                m_Shelf_Life_TX = value
                NotifyPropertyChanged("Shelf_Life_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the product life text.
    ''' </summary>
    Private m_Product_Life_TX As String
    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Product_Life_TX() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Product_Life_TX) Then
                m_Product_Life_TX = value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not String.IsNullOrEmpty(m_Product_Life_TX) And String.IsNullOrEmpty(value) Then
                m_Product_Life_TX = value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Product_Life_TX)) AndAlso Not value.Equals(m_Product_Life_TX) Then
                m_Product_Life_TX = value
                NotifyPropertyChanged("Product_Life_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Dept_Num_ID. It is separate from Dept_ID.
    ''' </summary>
    Private m_Dept_Num_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Same Nullable rule as Item_ID.
    ''' </summary>
    Public Property Dept_Num_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Dept_Num_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Dept_Num_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Dept_Num_ID.HasValue Then
                m_Dept_Num_ID = value
                NotifyPropertyChanged("Dept_Num_ID")
            ElseIf m_Dept_Num_ID.HasValue And Not value.HasValue Then
                m_Dept_Num_ID = value
                NotifyPropertyChanged("Dept_Num_ID")
            ElseIf (value.HasValue And m_Dept_Num_ID.HasValue) AndAlso Not value.Equals(m_Dept_Num_ID) Then
                m_Dept_Num_ID = value
                NotifyPropertyChanged("Dept_Num_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the target margin.
    ''' </summary>
    Private m_Target_Margin_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Target margin. No code here computes it from Cost_NR or Amnt_NR.
    ''' </summary>
    Public Property Target_Margin_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Target_Margin_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Target_Margin_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Same Nullable Decimal rule. The value is stored as given and not checked against any
            ' range here.
            If value.HasValue And Not m_Target_Margin_NR.HasValue Then
                ' Empty to margin is stored and announced.
                m_Target_Margin_NR = value
                NotifyPropertyChanged("Target_Margin_NR")
            ElseIf m_Target_Margin_NR.HasValue And Not value.HasValue Then
                m_Target_Margin_NR = value
                NotifyPropertyChanged("Target_Margin_NR")
            ElseIf (value.HasValue And m_Target_Margin_NR.HasValue) AndAlso Not value.Equals(m_Target_Margin_NR) Then
                m_Target_Margin_NR = value
                NotifyPropertyChanged("Target_Margin_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the label format text.
    ''' </summary>
    Private m_Label_Format_TX As String
    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Label_Format_TX() As String
        Get
            Return m_Label_Format_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Label_Format_TX) Then
                m_Label_Format_TX = value
                NotifyPropertyChanged("Label_Format_TX")
            ElseIf Not String.IsNullOrEmpty(m_Label_Format_TX) And String.IsNullOrEmpty(value) Then
                m_Label_Format_TX = value
                NotifyPropertyChanged("Label_Format_TX")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Label_Format_TX)) AndAlso Not value.Equals(m_Label_Format_TX) Then
                m_Label_Format_TX = value
                NotifyPropertyChanged("Label_Format_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Force_Tare_YN.
    ''' </summary>
    Private m_Force_Tare_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN.
    ''' </summary>
    Public Property Force_Tare_YN() As String
        Get
            Return m_Force_Tare_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Force_Tare_YN) Then
                m_Force_Tare_YN = value
                NotifyPropertyChanged("Force_Tare_YN")
            ElseIf Not String.IsNullOrEmpty(m_Force_Tare_YN) And String.IsNullOrEmpty(value) Then
                m_Force_Tare_YN = value
                NotifyPropertyChanged("Force_Tare_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Force_Tare_YN)) AndAlso Not value.Equals(m_Force_Tare_YN) Then
                m_Force_Tare_YN = value
                NotifyPropertyChanged("Force_Tare_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Tax_Category_Code_ID.
    ''' </summary>
    Private m_Tax_Category_Code_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Same Nullable rule as Item_ID.
    ''' </summary>
    Public Property Tax_Category_Code_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Tax_Category_Code_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Tax_Category_Code_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Tax_Category_Code_ID.HasValue Then
                m_Tax_Category_Code_ID = value
                NotifyPropertyChanged("Tax_Category_Code_ID")
            ElseIf m_Tax_Category_Code_ID.HasValue And Not value.HasValue Then
                m_Tax_Category_Code_ID = value
                NotifyPropertyChanged("Tax_Category_Code_ID")
            ElseIf (value.HasValue And m_Tax_Category_Code_ID.HasValue) AndAlso Not value.Equals(m_Tax_Category_Code_ID) Then
                m_Tax_Category_Code_ID = value
                NotifyPropertyChanged("Tax_Category_Code_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Ref_Tax_CD, a code held as text.
    ''' </summary>
    Private m_Ref_Tax_CD As String
    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Ref_Tax_CD() As String
        Get
            Return m_Ref_Tax_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Tax_CD) Then
                m_Ref_Tax_CD = value
                NotifyPropertyChanged("Ref_Tax_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Tax_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Tax_CD = value
                NotifyPropertyChanged("Ref_Tax_CD")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ref_Tax_CD)) AndAlso Not value.Equals(m_Ref_Tax_CD) Then
                m_Ref_Tax_CD = value
                NotifyPropertyChanged("Ref_Tax_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for the price change date.
    ''' </summary>
    Private m_PriceChange_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Date tied to the price change.
    ''' </summary>
    Public Property PriceChange_DT() As System.Nullable(Of Date)
        Get
            ' An empty date gives Nothing.
            If Not m_PriceChange_DT.HasValue Then
                Return Nothing
            Else
                ' A present date is returned with its ticks and Kind as stored.
                Return New System.Nullable(Of Date)(CType(m_PriceChange_DT.Value, Date))
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            ' Same Nullable Date rule as Creat_DT. Equal ticks with a different Kind are not
            ' stored.
            If value.HasValue And Not m_PriceChange_DT.HasValue Then
                m_PriceChange_DT = value
                NotifyPropertyChanged("PriceChange_DT")
            ElseIf m_PriceChange_DT.HasValue And Not value.HasValue Then
                m_PriceChange_DT = value
                NotifyPropertyChanged("PriceChange_DT")
            ElseIf (value.HasValue And m_PriceChange_DT.HasValue) AndAlso Not value.Equals(m_PriceChange_DT) Then
                m_PriceChange_DT = value
                NotifyPropertyChanged("PriceChange_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Force_Shelf_Life_YN.
    ''' </summary>
    Private m_Force_Shelf_Life_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN.
    ''' </summary>
    Public Property Force_Shelf_Life_YN() As String
        Get
            Return m_Force_Shelf_Life_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Force_Shelf_Life_YN) Then
                m_Force_Shelf_Life_YN = value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN) And String.IsNullOrEmpty(value) Then
                m_Force_Shelf_Life_YN = value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN)) AndAlso Not value.Equals(m_Force_Shelf_Life_YN) Then
                m_Force_Shelf_Life_YN = value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Force_Product_Life_YN, the last field in every copy block.
    ''' </summary>
    Private m_Force_Product_Life_YN As String
    ''' <summary>
    ''' Same string rule as Tax_YN.
    ''' </summary>
    Public Property Force_Product_Life_YN() As String
        Get
            Return m_Force_Product_Life_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Force_Product_Life_YN) Then
                m_Force_Product_Life_YN = value
                NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf Not String.IsNullOrEmpty(m_Force_Product_Life_YN) And String.IsNullOrEmpty(value) Then
                m_Force_Product_Life_YN = value
                NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Force_Product_Life_YN)) AndAlso Not value.Equals(m_Force_Product_Life_YN) Then
                m_Force_Product_Life_YN = value
                NotifyPropertyChanged("Force_Product_Life_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read-only view of the value saved by the last AcceptChanges. It returns the Org field
    ''' directly and never changes on edit or cancel. After the positional constructor and before
    ''' any AcceptChanges, every Original* property returns Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the Org field itself. After LoadDataFromDto with Accept True, it equals the
            ' loaded Item_ID.
            Return Me.m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            ' Holds whichever empty form Name_TX had at the accept, Nothing or "".
            Return Me.m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDesc_TX() As String
        Get
            Return Me.m_OrgDesc_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
        Get
            ' Department id as of the last accept. CancelEdit leaves it alone.
            Return Me.m_OrgDept_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgCategory_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSub_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgSub_Category_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return Me.m_OrgStyle_TX
        End Get
    End Property
    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return Me.m_OrgSize_TX
        End Get
    End Property
    Public ReadOnly Property OriginalColor_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgColor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgMfg_ID
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return Me.m_OrgRef_Item_CD
        End Get
    End Property
    Public ReadOnly Property OriginalImage_Url_TX() As String
        Get
            Return Me.m_OrgImage_Url_TX
        End Get
    End Property
    Public ReadOnly Property OriginalTax_YN() As String
        Get
            ' Flag text as of the last accept, compared ordinally with Tax_YN by any caller that
            ' checks for edits.
            Return Me.m_OrgTax_YN
        End Get
    End Property
    Public ReadOnly Property OriginalFract_YN() As String
        Get
            Return Me.m_OrgFract_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPrompt_For_Price_YN() As String
        Get
            Return Me.m_OrgPrompt_For_Price_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPOS_Discountable_YN() As String
        Get
            Return Me.m_OrgPOS_Discountable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalVariable_Weight_YN() As String
        Get
            Return Me.m_OrgVariable_Weight_YN
        End Get
    End Property
    Public ReadOnly Property OriginalFood_Stamps_YN() As String
        Get
            Return Me.m_OrgFood_Stamps_YN
        End Get
    End Property
    Public ReadOnly Property OriginalRain_Check_YN() As String
        Get
            Return Me.m_OrgRain_Check_YN
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            ' Creation date as of the last accept, with its Kind.
            Return Me.m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return Me.m_OrgUPC_TX
        End Get
    End Property
    ''' <summary>
    ''' Compare this with Amnt_NR to see whether the current price was edited since the last
    ''' AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
        Get
            ' For example, OriginalAmnt_NR 4.99 with Amnt_NR 5.49 means the price was edited since
            ' the accept.
            Return Me.m_OrgAmnt_NR
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Price_CD() As String
        Get
            Return Me.m_OrgRef_Price_CD
        End Get
    End Property
    Public ReadOnly Property OriginalColor() As String
        Get
            Return Me.m_OrgColor
        End Get
    End Property
    Public ReadOnly Property OriginalItemType() As String
        Get
            Return Me.m_OrgItemType
        End Get
    End Property
    Public ReadOnly Property OriginalDept() As String
        Get
            Return Me.m_OrgDept
        End Get
    End Property
    Public ReadOnly Property OriginalCategory() As String
        Get
            Return Me.m_OrgCategory
        End Get
    End Property
    Public ReadOnly Property OriginalSub_Category() As String
        Get
            Return Me.m_OrgSub_Category
        End Get
    End Property
    Public ReadOnly Property OriginalStart_Time_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OrgStart_Time_DT
        End Get
    End Property
    ''' <summary>
    ''' Compare this with NewPrice to see whether the pending price was edited since the last
    ''' AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalNewPrice() As System.Nullable(Of Decimal)
        Get
            ' Comparing OriginalNewPrice with NewPrice shows a pending-price edit the same way.
            Return Me.m_OrgNewPrice
        End Get
    End Property
    Public ReadOnly Property OriginalNewFormula() As String
        Get
            Return Me.m_OrgNewFormula
        End Get
    End Property
    Public ReadOnly Property OriginalNewFormulaCustGroup_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgNewFormulaCustGroup_ID
        End Get
    End Property
    Public ReadOnly Property OriginalPriceStore() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgPriceStore
        End Get
    End Property
    Public ReadOnly Property OriginalCustom() As String
        Get
            Return Me.m_OrgCustom
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Custom_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgRef_Custom_ID
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Unit_CD() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgRef_Unit_CD
        End Get
    End Property
    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return Me.m_OrgUnit_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return Me.m_OrgVendor_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_Type_Name_TX() As String
        Get
            Return Me.m_OrgMfg_Type_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_Type_CD() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgMfg_Type_CD
        End Get
    End Property
    Public ReadOnly Property OriginalDeposit_Item_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgDeposit_Item_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax1_ID() As System.Nullable(Of Decimal)
        Get
            ' The first tax slot as of the last accept. Each slot has its own Original property.
            Return Me.m_OrgTax1_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax2_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgTax2_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax3_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgTax3_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax4_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgTax4_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax5_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgTax5_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax6_ID() As System.Nullable(Of Decimal)
        Get
            ' The last tax slot as of the last accept.
            Return Me.m_OrgTax6_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDeposit_Item_Name_TX() As String
        Get
            Return Me.m_OrgDeposit_Item_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCost_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgCost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgInventory_Qty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalDiscontinued_YN() As String
        Get
            Return Me.m_OrgDiscontinued_YN
        End Get
    End Property
    Public ReadOnly Property OriginalTransmitToScale_YN() As String
        Get
            Return Me.m_OrgTransmitToScale_YN
        End Get
    End Property
    Public ReadOnly Property OriginalDeleteFromScale_YN() As String
        Get
            Return Me.m_OrgDeleteFromScale_YN
        End Get
    End Property
    Public ReadOnly Property OriginalCalculateQtyFromPrice_YN() As String
        Get
            Return Me.m_OrgCalculateQtyFromPrice_YN
        End Get
    End Property
    Public ReadOnly Property OriginalSendSpecialPrices_YN() As String
        Get
            Return Me.m_OrgSendSpecialPrices_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPLU_TX() As String
        Get
            ' PLU text as of the last accept, leading zeros included.
            Return Me.m_OrgPLU_TX
        End Get
    End Property
    Public ReadOnly Property OriginalOverride_Desc_YN() As String
        Get
            Return Me.m_OrgOverride_Desc_YN
        End Get
    End Property
    Public ReadOnly Property OriginalScale_Desc_TX() As String
        Get
            Return Me.m_OrgScale_Desc_TX
        End Get
    End Property
    Public ReadOnly Property OriginalWrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgWrapped_Tare_Wght_NR
        End Get
    End Property
    Public ReadOnly Property OriginalUnwrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgUnwrapped_Tare_Wght_NR
        End Get
    End Property
    Public ReadOnly Property OriginalIngredients_TX() As String
        Get
            Return Me.m_OrgIngredients_TX
        End Get
    End Property
    Public ReadOnly Property OriginalIngredients_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgIngredients_ID
        End Get
    End Property
    Public ReadOnly Property OriginalShelf_Life_TX() As String
        Get
            Return Me.m_OrgShelf_Life_TX
        End Get
    End Property
    Public ReadOnly Property OriginalProduct_Life_TX() As String
        Get
            Return Me.m_OrgProduct_Life_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDept_Num_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgDept_Num_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTarget_Margin_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgTarget_Margin_NR
        End Get
    End Property
    Public ReadOnly Property OriginalLabel_Format_TX() As String
        Get
            Return Me.m_OrgLabel_Format_TX
        End Get
    End Property
    Public ReadOnly Property OriginalForce_Tare_YN() As String
        Get
            Return Me.m_OrgForce_Tare_YN
        End Get
    End Property
    Public ReadOnly Property OriginalTax_Category_Code_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgTax_Category_Code_ID
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Tax_CD() As String
        Get
            Return Me.m_OrgRef_Tax_CD
        End Get
    End Property
    Public ReadOnly Property OriginalPriceChange_DT() As System.Nullable(Of Date)
        Get
            ' Price change date as of the last accept.
            Return Me.m_OrgPriceChange_DT
        End Get
    End Property
    Public ReadOnly Property OriginalForce_Shelf_Life_YN() As String
        Get
            Return Me.m_OrgForce_Shelf_Life_YN
        End Get
    End Property
    Public ReadOnly Property OriginalForce_Product_Life_YN() As String
        Get
            ' Last Original property. It matches the last Org field.
            Return Me.m_OrgForce_Product_Life_YN
        End Get
    End Property

    ''' <summary>
    ''' Key used by the base class. A present Item_ID boxes to a Decimal. An empty one boxes to
    ''' Nothing, so an item without an id has no key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Reads through the Item_ID getter, so a change made through the setter, or a restore
            ' by CancelEdit, is seen on the next read.
            Return Me.Item_ID
        End Get
    End Property

    ''' <summary>
    ''' Holds the transfer object last loaded or last built. LoadDataFromDto stores the caller's
    ''' instance, and GetDto replaces it with a new one on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_Price_Change
    ''' <summary>
    ''' Loads the values and then accepts them, so the loaded values become the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_Price_Change)
        ' Passes Accept as True. Use the two-argument form to keep the old originals.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Copies every field from dto through the public setters. The setters' change rules apply: a
    ''' dto field that is Nothing or empty clears a filled field, while switching between Nothing
    ''' and "" leaves the stored field as it was. dto must not be Nothing, because the first read of
    ''' it throws after StartDataLoad has already run. Pass Accept as False to keep the previous
    ''' originals and let the loaded values show up as changes.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_Price_Change, ByVal Accept As Boolean)
        ' Paired with EndDataLoad below, and every setter call in between runs inside that pair.
        Me.StartDataLoad()
        ' Stores the caller's reference, not a copy, so later changes to that dto by the caller
        ' are visible through m_Dto.
        Me.m_Dto = dto
        ' Taken from dto so a later GetDto carries the same identity back.
        DtoGUID = dto.DtoGUID
        ' The deleted state comes from the transfer object and overrides whatever was set on this
        ' object.
        IsDeleted = dto.IsDeleted
        ' From here on every value goes through its setter, so the equality checks and
        ' NotifyPropertyChanged calls run for each field, between StartDataLoad and EndDataLoad.
        Item_ID = dto.Item_ID
        ' A dto Name_TX of "" over a stored Nothing leaves Nothing in place, so after the load
        ' Name_TX can differ in form from the dto value.
        Name_TX = dto.Name_TX
        Desc_TX = dto.Desc_TX
        Dept_ID = dto.Dept_ID
        Category_ID = dto.Category_ID
        Sub_Category_ID = dto.Sub_Category_ID
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Color_ID = dto.Color_ID
        Mfg_ID = dto.Mfg_ID
        Ref_Item_CD = dto.Ref_Item_CD
        Image_Url_TX = dto.Image_Url_TX
        Tax_YN = dto.Tax_YN
        Fract_YN = dto.Fract_YN
        Prompt_For_Price_YN = dto.Prompt_For_Price_YN
        POS_Discountable_YN = dto.POS_Discountable_YN
        Variable_Weight_YN = dto.Variable_Weight_YN
        Food_Stamps_YN = dto.Food_Stamps_YN
        Rain_Check_YN = dto.Rain_Check_YN
        Creat_BY = dto.Creat_BY
        ' A dto date equal in ticks but with a different Kind leaves the stored date and its Kind.
        Creat_DT = dto.Creat_DT
        Mod_BY = dto.Mod_BY
        Mod_DT = dto.Mod_DT
        Activ_YN = dto.Activ_YN
        UPC_TX = dto.UPC_TX
        ' Loading 4.99 over a stored 4.990 stores nothing and raises nothing, because the values
        ' are numerically equal.
        Amnt_NR = dto.Amnt_NR
        Ref_Price_CD = dto.Ref_Price_CD
        Color = dto.Color
        ItemType = dto.ItemType
        Dept = dto.Dept
        Category = dto.Category
        Sub_Category = dto.Sub_Category
        Start_Time_DT = dto.Start_Time_DT
        ' Loaded after Amnt_NR, so Difference is right once both lines have run.
        NewPrice = dto.NewPrice
        NewFormula = dto.NewFormula
        NewFormulaCustGroup_ID = dto.NewFormulaCustGroup_ID
        PriceStore = dto.PriceStore
        Custom = dto.Custom
        Ref_Custom_ID = dto.Ref_Custom_ID
        Ref_Unit_CD = dto.Ref_Unit_CD
        Unit_Name_TX = dto.Unit_Name_TX
        Vendor_Name_TX = dto.Vendor_Name_TX
        Mfg_Type_Name_TX = dto.Mfg_Type_Name_TX
        Mfg_Type_CD = dto.Mfg_Type_CD
        Deposit_Item_ID = dto.Deposit_Item_ID
        ' The tax slots load one by one, each with its own change check and notification.
        Tax1_ID = dto.Tax1_ID
        Tax2_ID = dto.Tax2_ID
        Tax3_ID = dto.Tax3_ID
        Tax4_ID = dto.Tax4_ID
        Tax5_ID = dto.Tax5_ID
        Tax6_ID = dto.Tax6_ID
        Deposit_Item_Name_TX = dto.Deposit_Item_Name_TX
        Cost_NR = dto.Cost_NR
        Inventory_Qty_NR = dto.Inventory_Qty_NR
        Discontinued_YN = dto.Discontinued_YN
        TransmitToScale_YN = dto.TransmitToScale_YN
        DeleteFromScale_YN = dto.DeleteFromScale_YN
        CalculateQtyFromPrice_YN = dto.CalculateQtyFromPrice_YN
        SendSpecialPrices_YN = dto.SendSpecialPrices_YN
        PLU_TX = dto.PLU_TX
        Override_Desc_YN = dto.Override_Desc_YN
        Scale_Desc_TX = dto.Scale_Desc_TX
        Wrapped_Tare_Wght_NR = dto.Wrapped_Tare_Wght_NR
        Unwrapped_Tare_Wght_NR = dto.Unwrapped_Tare_Wght_NR
        Ingredients_TX = dto.Ingredients_TX
        Ingredients_ID = dto.Ingredients_ID
        Shelf_Life_TX = dto.Shelf_Life_TX
        Product_Life_TX = dto.Product_Life_TX
        Dept_Num_ID = dto.Dept_Num_ID
        Target_Margin_NR = dto.Target_Margin_NR
        Label_Format_TX = dto.Label_Format_TX
        Force_Tare_YN = dto.Force_Tare_YN
        Tax_Category_Code_ID = dto.Tax_Category_Code_ID
        Ref_Tax_CD = dto.Ref_Tax_CD
        PriceChange_DT = dto.PriceChange_DT
        Force_Shelf_Life_YN = dto.Force_Shelf_Life_YN
        ' Last loaded field. Any field without a line here keeps its old value through a load.
        Force_Product_Life_YN = dto.Force_Product_Life_YN

        ' Closes the load before accepting, so AcceptChanges snapshots the fully loaded state.
        Me.EndDataLoad()
        ' Only when Accept is True do the loaded values become the originals. Otherwise the Org
        ' copy keeps the values from the previous accept.
        If Accept Then
            ' Copies the loaded values into the Org fields and then runs the base accept.
            Me.AcceptChanges()
        End If
        ' Runs whether or not the values were accepted, after the scalar fields are in place.
        Me.LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new transfer object from the current values and the change flags. Each call returns
    ''' a different instance and overwrites m_Dto.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_Price_Change

        ' A fresh instance every time, so a dto given out earlier is not changed by later calls.
        m_Dto = New PosCommon.dtoV_Price_Change
        ' Copies the identity set by LoadDataFromDto, GetClone or a caller.
        m_Dto.DtoGUID = DtoGUID

        ' The deleted state is copied as it stands, independent of the inserted and changed flags
        ' below.
        m_Dto.IsDeleted = IsDeleted

        ' Inserted takes precedence: an inserted object is never also marked HasChanges here, even
        ' after edits. At most one of the two flags is set to True by this code. If neither
        ' applies, both keep the values the new dto starts with.
        If IsInserted Then
            ' An inserted item is marked only as inserted, whatever its edits.
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            ' Reached only for items that are not inserted.
            m_Dto.HasChanges = True
        End If

        ' Current values are exported, not the originals. Selected and Difference are not
        ' exported.
        m_Dto.Item_ID = Item_ID
        ' The getter value is passed on, so an empty name goes out in whichever empty form is
        ' stored.
        m_Dto.Name_TX = Name_TX
        m_Dto.Desc_TX = Desc_TX
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Category_ID = Category_ID
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Color_ID = Color_ID
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Ref_Item_CD = Ref_Item_CD
        m_Dto.Image_Url_TX = Image_Url_TX
        m_Dto.Tax_YN = Tax_YN
        m_Dto.Fract_YN = Fract_YN
        m_Dto.Prompt_For_Price_YN = Prompt_For_Price_YN
        m_Dto.POS_Discountable_YN = POS_Discountable_YN
        m_Dto.Variable_Weight_YN = Variable_Weight_YN
        m_Dto.Food_Stamps_YN = Food_Stamps_YN
        m_Dto.Rain_Check_YN = Rain_Check_YN
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Activ_YN = Activ_YN
        m_Dto.UPC_TX = UPC_TX
        ' The current price goes out, not OriginalAmnt_NR.
        m_Dto.Amnt_NR = Amnt_NR
        m_Dto.Ref_Price_CD = Ref_Price_CD
        m_Dto.Color = Color
        m_Dto.ItemType = ItemType
        m_Dto.Dept = Dept
        m_Dto.Category = Category
        m_Dto.Sub_Category = Sub_Category
        m_Dto.Start_Time_DT = Start_Time_DT
        ' The pending price goes out as read. Nothing stays Nothing.
        m_Dto.NewPrice = NewPrice
        m_Dto.NewFormula = NewFormula
        m_Dto.NewFormulaCustGroup_ID = NewFormulaCustGroup_ID
        m_Dto.PriceStore = PriceStore
        m_Dto.Custom = Custom
        m_Dto.Ref_Custom_ID = Ref_Custom_ID
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.Unit_Name_TX = Unit_Name_TX
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Mfg_Type_Name_TX = Mfg_Type_Name_TX
        m_Dto.Mfg_Type_CD = Mfg_Type_CD
        m_Dto.Deposit_Item_ID = Deposit_Item_ID
        m_Dto.Tax1_ID = Tax1_ID
        m_Dto.Tax2_ID = Tax2_ID
        m_Dto.Tax3_ID = Tax3_ID
        m_Dto.Tax4_ID = Tax4_ID
        m_Dto.Tax5_ID = Tax5_ID
        m_Dto.Tax6_ID = Tax6_ID
        m_Dto.Deposit_Item_Name_TX = Deposit_Item_Name_TX
        m_Dto.Cost_NR = Cost_NR
        m_Dto.Inventory_Qty_NR = Inventory_Qty_NR
        m_Dto.Discontinued_YN = Discontinued_YN
        m_Dto.TransmitToScale_YN = TransmitToScale_YN
        m_Dto.DeleteFromScale_YN = DeleteFromScale_YN
        m_Dto.CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN
        m_Dto.SendSpecialPrices_YN = SendSpecialPrices_YN
        m_Dto.PLU_TX = PLU_TX
        m_Dto.Override_Desc_YN = Override_Desc_YN
        m_Dto.Scale_Desc_TX = Scale_Desc_TX
        m_Dto.Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR
        m_Dto.Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR
        m_Dto.Ingredients_TX = Ingredients_TX
        m_Dto.Ingredients_ID = Ingredients_ID
        m_Dto.Shelf_Life_TX = Shelf_Life_TX
        m_Dto.Product_Life_TX = Product_Life_TX
        m_Dto.Dept_Num_ID = Dept_Num_ID
        m_Dto.Target_Margin_NR = Target_Margin_NR
        m_Dto.Label_Format_TX = Label_Format_TX
        m_Dto.Force_Tare_YN = Force_Tare_YN
        m_Dto.Tax_Category_Code_ID = Tax_Category_Code_ID
        m_Dto.Ref_Tax_CD = Ref_Tax_CD
        m_Dto.PriceChange_DT = PriceChange_DT
        m_Dto.Force_Shelf_Life_YN = Force_Shelf_Life_YN
        ' Last exported field. A field without a line here does not reach the dto.
        m_Dto.Force_Product_Life_YN = Force_Product_Life_YN

        ' Runs after m_Dto already holds the new instance and all scalar fields are filled.
        GetChildDtos()

        ' Returns the same instance now held in m_Dto.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copy of the current values as a separate object. Selected, IsDeleted, ParentList, the
    ''' originals and the edit state are not copied. The clone's originals remain whatever its
    ''' parameterless constructor left until AcceptChanges is called on it.
    ''' </summary>
    Public Function GetClone() As V_Price_Change
        ' Built with the parameterless constructor, so LoadNew runs on the clone before any value
        ' is copied.
        Dim Obj As New V_Price_Change
        ' Inside the With block, names on the right side such as Item_ID still mean this source
        ' object, not the clone.
        With Obj
            ' A new GUID so the clone and the source are never taken for the same object in
            ' transfer.
            .DtoGUID = System.Guid.NewGuid()
            ' Values go through the clone's setters, so each non-empty field raises
            ' NotifyPropertyChanged on the clone. Nullable values are copied by value. Strings are
            ' shared references, which is harmless because .NET strings are immutable.
            .Item_ID = Item_ID
            ' An empty source Name_TX leaves the clone field as the constructor left it, so a
            ' source "" can show up as Nothing on the clone.
            .Name_TX = Name_TX
            .Desc_TX = Desc_TX
            .Dept_ID = Dept_ID
            .Category_ID = Category_ID
            .Sub_Category_ID = Sub_Category_ID
            .Style_TX = Style_TX
            .Size_TX = Size_TX
            .Color_ID = Color_ID
            .Mfg_ID = Mfg_ID
            .Ref_Item_CD = Ref_Item_CD
            .Image_Url_TX = Image_Url_TX
            .Tax_YN = Tax_YN
            .Fract_YN = Fract_YN
            .Prompt_For_Price_YN = Prompt_For_Price_YN
            .POS_Discountable_YN = POS_Discountable_YN
            .Variable_Weight_YN = Variable_Weight_YN
            .Food_Stamps_YN = Food_Stamps_YN
            .Rain_Check_YN = Rain_Check_YN
            .Creat_BY = Creat_BY
            .Creat_DT = Creat_DT
            .Mod_BY = Mod_BY
            .Mod_DT = Mod_DT
            .Activ_YN = Activ_YN
            .UPC_TX = UPC_TX
            ' A source price of 4.99 becomes 4.99 on the clone. Once NewPrice is copied, the
            ' clone's Difference equals the source's.
            .Amnt_NR = Amnt_NR
            .Ref_Price_CD = Ref_Price_CD
            .Color = Color
            .ItemType = ItemType
            .Dept = Dept
            .Category = Category
            .Sub_Category = Sub_Category
            .Start_Time_DT = Start_Time_DT
            ' Copied after Amnt_NR, so both sides of Difference are in place on the clone.
            .NewPrice = NewPrice
            .NewFormula = NewFormula
            .NewFormulaCustGroup_ID = NewFormulaCustGroup_ID
            .PriceStore = PriceStore
            .Custom = Custom
            .Ref_Custom_ID = Ref_Custom_ID
            .Ref_Unit_CD = Ref_Unit_CD
            .Unit_Name_TX = Unit_Name_TX
            .Vendor_Name_TX = Vendor_Name_TX
            .Mfg_Type_Name_TX = Mfg_Type_Name_TX
            .Mfg_Type_CD = Mfg_Type_CD
            .Deposit_Item_ID = Deposit_Item_ID
            .Tax1_ID = Tax1_ID
            .Tax2_ID = Tax2_ID
            .Tax3_ID = Tax3_ID
            .Tax4_ID = Tax4_ID
            .Tax5_ID = Tax5_ID
            .Tax6_ID = Tax6_ID
            .Deposit_Item_Name_TX = Deposit_Item_Name_TX
            .Cost_NR = Cost_NR
            .Inventory_Qty_NR = Inventory_Qty_NR
            .Discontinued_YN = Discontinued_YN
            .TransmitToScale_YN = TransmitToScale_YN
            .DeleteFromScale_YN = DeleteFromScale_YN
            .CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN
            .SendSpecialPrices_YN = SendSpecialPrices_YN
            .PLU_TX = PLU_TX
            .Override_Desc_YN = Override_Desc_YN
            .Scale_Desc_TX = Scale_Desc_TX
            .Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR
            .Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR
            .Ingredients_TX = Ingredients_TX
            .Ingredients_ID = Ingredients_ID
            .Shelf_Life_TX = Shelf_Life_TX
            .Product_Life_TX = Product_Life_TX
            .Dept_Num_ID = Dept_Num_ID
            .Target_Margin_NR = Target_Margin_NR
            .Label_Format_TX = Label_Format_TX
            .Force_Tare_YN = Force_Tare_YN
            .Tax_Category_Code_ID = Tax_Category_Code_ID
            .Ref_Tax_CD = Ref_Tax_CD
            .PriceChange_DT = PriceChange_DT
            .Force_Shelf_Life_YN = Force_Shelf_Life_YN
            ' Last copy. A field without a line here keeps its constructor state on the clone.
            .Force_Product_Life_YN = Force_Product_Life_YN

        End With
        ' The clone is not attached to any list. ParentList stays Nothing until a caller sets it,
        ' so CancelEdit on the clone removes it from nothing.
        Return Obj
    End Function

End Class
