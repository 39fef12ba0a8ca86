Imports GalriVik
Imports FileHelpers
Imports StoreLiveWebXChange
Imports StoreLiveXChange
Imports System.ComponentModel
Imports System.Data.SqlClient

Imports GalriVik.BizRules
Imports PosCommon

''' <summary>
''' A single object
''' </summary>
Partial Public Class CostChange2
    Inherits BaseBizDataObject


    ''' <summary>
    ''' Each instance holds three copies of every item field: the current value, the Old snapshot
    ''' from BeginEdit and the Original baseline from AcceptChanges. A new field has to be added to
    ''' the constructor, AcceptChanges, BeginEdit, CancelEdit, both regions, LoadDataFromDto, GetDto
    ''' and GetClone, or it silently drops out of that step. DtoGUID is outside all three copies, so
    ''' CancelEdit and AcceptChanges never change it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto or last built by GetDto. Each GetDto call
    ''' replaces it.
    ''' </summary>
    Private m_Dto As PosCommon.dtoCostChange2

#Region "Old Values"
    ''' <summary>
    ''' These are written only by BeginEdit, and only when no edit is open. In this file they are
    ''' read only by CancelEdit, and only while m_Editing is True.
    ''' </summary>
    Private m_OldItem_ID As Decimal?
    ''' <summary>
    ''' The snapshot is taken by plain assignment, not through the setter, so it keeps Nothing and
    ''' "" apart. If Name_TX held "" when BeginEdit ran, CancelEdit writes "" back, even though the
    ''' setter treats the two as the same empty state.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldDesc_TX As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    ''' <summary>
    ''' The Decimal? is held with its scale. Example: Color_ID is 7.0 at BeginEdit, is set to 8 and
    ''' then to 7 during the edit. CancelEdit still writes 7.0 back from here.
    ''' </summary>
    Private m_OldColor_ID As Decimal?
    Private m_OldMfg_ID As Decimal?
    Private m_OldRef_Item_CD As String
    Private m_OldImage_Url_TX As String
    ''' <summary>
    ''' Whatever text Tax_YN held at BeginEdit is kept here unchanged. Example: "y" is snapshotted
    ''' and "Y" is set during the edit; CancelEdit restores the lowercase "y".
    ''' </summary>
    Private m_OldTax_YN As String
    Private m_OldFract_YN As String
    Private m_OldPrompt_For_Price_YN As String
    Private m_OldPOS_Discountable_YN As String
    Private m_OldVariable_Weight_YN As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldRain_Check_YN As String
    Private m_OldCreat_BY As String
    ''' <summary>
    ''' The whole Date? is copied, so CancelEdit restores the ticks and Kind that Creat_DT had when
    ''' the edit began. An empty value is restored as empty.
    ''' </summary>
    Private m_OldCreat_DT As Date?
    Private m_OldMod_BY As String
    ''' <summary>
    ''' Mod_DT is snapshotted like every other field, so CancelEdit also undoes a Mod_DT written
    ''' during the edit. Nothing here stamps a new time on cancel.
    ''' </summary>
    Private m_OldMod_DT As Date?
    Private m_OldActiv_YN As String
    Private m_OldDeposit_Item_ID As Decimal?
    ''' <summary>
    ''' Each tax slot has its own snapshot field. Example: Tax1_ID is 3 and Tax2_ID is 5 at
    ''' BeginEdit, and the two are swapped during the edit; CancelEdit puts 3 and 5 back in their
    ''' own slots.
    ''' </summary>
    Private m_OldTax1_ID As Decimal?
    Private m_OldTax2_ID As Decimal?
    Private m_OldTax3_ID As Decimal?
    Private m_OldTax4_ID As Decimal?
    Private m_OldTax5_ID As Decimal?
    Private m_OldTax6_ID As Decimal?
    Private m_OldCategory_ID As Decimal?
    Private m_OldSub_Category_ID As Decimal?
    Private m_OldDiscontinued_YN As String
    Private m_OldTransmitToScale_YN As String
    Private m_OldCalculateQtyFromPrice_YN As String
    Private m_OldSendSpecialPrices_YN As String
    Private m_OldPLU_TX As String
    Private m_OldOverride_Desc_YN As String
    Private m_OldScale_Desc_TX As String
    ''' <summary>
    ''' Tare weights are snapshotted at full Decimal precision. A Wrapped_Tare_Wght_NR of 0.125
    ''' comes back as 0.125, with no rounding either way.
    ''' </summary>
    Private m_OldWrapped_Tare_Wght_NR As Decimal?
    Private m_OldUnwrapped_Tare_Wght_NR As Decimal?
    Private m_OldIngredients_TX As String
    Private m_OldIngredients_ID As Decimal?
    Private m_OldShelf_Life_TX As String
    Private m_OldRef_Custom_ID As Decimal?
    Private m_OldRef_Unit_CD As Decimal?
    Private m_OldDept_Num_ID As Decimal?
    Private m_OldProduct_Life_TX As String
    Private m_OldTarget_Margin_NR As Decimal?
    Private m_OldUpdate_Base_Case_Costs_YN As String
    Private m_OldAuto_Update_Cost_YN As String
    ''' <summary>
    ''' This snapshot belongs to the String property Color, not to Color_ID. The two have separate
    ''' snapshot fields, and CancelEdit restores each from its own.
    ''' </summary>
    Private m_OldColor As String
    Private m_OldItemType As String
    Private m_OldCustom As String
    Private m_OldUnit_Name_TX As String
    Private m_OldDept_ID As Decimal?
    Private m_OldMfg_Type_CD As Decimal?
    ''' <summary>
    ''' UPC text is restored as the exact string, leading zeros included, because no conversion
    ''' happens between the current field and this copy.
    ''' </summary>
    Private m_OldUPC_TX As String
    Private m_OldAverage_Margin_Cost_NR As Decimal?
    Private m_OldCatalog_Margin_Cost_NR As Decimal?
    Private m_OldInventory_Qty_NR As Decimal?
    Private m_OldLast_Price_Change_DT As Date?
    ''' <summary>
    ''' Example: PriceStore is 3.99 at BeginEdit and then set to 4.49. CancelEdit assigns 3.99 from
    ''' this field, while OriginalPriceStore keeps whatever the last AcceptChanges stored.
    ''' </summary>
    Private m_OldPriceStore As Decimal?
    Private m_OldStart_Time_DT As Date?
    Private m_OldCost_Start_Time_DT As Date?
    Private m_OldMin_Max_ID As Decimal?
    Private m_OldWarehouse_ID As Decimal?
    Private m_OldOrder_Min_Qty_NR As Decimal?
    Private m_OldOrder_Max_Qty_NR As Decimal?
    Private m_OldPrimary_Item_Location_ID As Decimal?
    ''' <summary>
    ''' The location name is snapshotted apart from Primary_Item_Location_ID. If an edit changed
    ''' only the ID, CancelEdit restores the ID and rewrites this name with the value it already
    ''' had.
    ''' </summary>
    Private m_OldPrimary_Item_Location_Name_Tx As String
    Private m_OldSecondary_Item_Location_ID As Decimal?
    Private m_OldSecondary_Item_Location_Name_Tx As String
    ''' <summary>
    ''' NewPrice, NewBasePrice and NewCost each have their own snapshot. A cancelled edit that
    ''' changed all three puts all three back in one CancelEdit call.
    ''' </summary>
    Private m_OldNewPrice As Decimal?
    Private m_OldNewBasePrice As Decimal?
    Private m_OldNewCost As Decimal?
    ''' <summary>
    ''' This is the last snapshot field. Every field list in this class (constructor, AcceptChanges,
    ''' BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone) ends with Parent_Item_ID in the
    ''' same order.
    ''' </summary>
    Private m_OldParent_Item_ID As Decimal?
#End Region

    ''' <summary>
    ''' This is Friend, so code elsewhere in the assembly can set it without going through
    ''' ParentList. CancelEdit relies on it to drop a new object from its collection.
    ''' </summary>
    Friend m_ParentList As CostChange2Collection

    ''' <summary>
    ''' This is the only constructor that calls LoadNew.
    ''' </summary>
    Public Sub New()
        ' The body is only this call, so the starting field values come from LoadNew. Any field it
        ' leaves alone keeps its default: Nothing for strings and empty for every Date? and
        ' Decimal?.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Unlike New(), this constructor does not call LoadNew. Arguments are positional across
    ''' seventy-five parameters, many of them with the same type. Swapping two neighbours such as
    ''' nTax1_ID and nTax2_ID still compiles and silently stores them in the wrong fields. DtoGUID
    ''' is not set here.
    ''' </summary>
    Public Sub New(nItem_ID As Decimal?, nName_TX As String, nDesc_TX As String, nStyle_TX As String, nSize_TX As String, nColor_ID As Decimal?, nMfg_ID As Decimal?, nRef_Item_CD As String, nImage_Url_TX As String, nTax_YN As String, nFract_YN As String, nPrompt_For_Price_YN As String, nPOS_Discountable_YN As String, nVariable_Weight_YN As String, nFood_Stamps_YN As String, nRain_Check_YN As String, nCreat_BY As String, nCreat_DT As Date?, nMod_BY As String, nMod_DT As Date?, nActiv_YN As String, nDeposit_Item_ID As Decimal?, nTax1_ID As Decimal?, nTax2_ID As Decimal?, nTax3_ID As Decimal?, nTax4_ID As Decimal?, nTax5_ID As Decimal?, nTax6_ID As Decimal?, nCategory_ID As Decimal?, nSub_Category_ID As Decimal?, nDiscontinued_YN As String, nTransmitToScale_YN As String, nCalculateQtyFromPrice_YN As String, nSendSpecialPrices_YN As String, nPLU_TX As String, nOverride_Desc_YN As String, nScale_Desc_TX As String, nWrapped_Tare_Wght_NR As Decimal?, nUnwrapped_Tare_Wght_NR As Decimal?, nIngredients_TX As String, nIngredients_ID As Decimal?, nShelf_Life_TX As String, nRef_Custom_ID As Decimal?, nRef_Unit_CD As Decimal?, nDept_Num_ID As Decimal?, nProduct_Life_TX As String, nTarget_Margin_NR As Decimal?, nUpdate_Base_Case_Costs_YN As String, nAuto_Update_Cost_YN As String, nColor As String, nItemType As String, nCustom As String, nUnit_Name_TX As String, nDept_ID As Decimal?, nMfg_Type_CD As Decimal?, nUPC_TX As String, nAverage_Margin_Cost_NR As Decimal?, nCatalog_Margin_Cost_NR As Decimal?, nInventory_Qty_NR As Decimal?, nLast_Price_Change_DT As Date?, nPriceStore As Decimal?, nStart_Time_DT As Date?, nCost_Start_Time_DT As Date?, nMin_Max_ID As Decimal?, nWarehouse_ID As Decimal?, nOrder_Min_Qty_NR As Decimal?, nOrder_Max_Qty_NR As Decimal?, nPrimary_Item_Location_ID As Decimal?, nPrimary_Item_Location_Name_Tx As String, nSecondary_Item_Location_ID As Decimal?, nSecondary_Item_Location_Name_Tx As String, nNewPrice As Decimal?, nNewBasePrice As Decimal?, nNewCost As Decimal?, nParent_Item_ID As Decimal?)
        ' These are direct field writes, so no notification is raised and no empty rule applies:
        ' "" and Nothing are kept exactly as passed. The Original and Old values stay unset until
        ' AcceptChanges or BeginEdit runs.
        m_Item_ID = nItem_ID
        ' A "" passed as nName_TX is stored as "". A later Name_TX = Nothing then stores and
        ' raises nothing and the "" stays, because the setter treats both as empty.
        m_Name_TX = nName_TX
        m_Desc_TX = nDesc_TX
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        ' The scale of nColor_ID is kept: 5.00 stays 5.00. A later Color_ID = 5 counts as no
        ' change, so 5.00 is the value GetDto reads through the getter.
        m_Color_ID = nColor_ID
        m_Mfg_ID = nMfg_ID
        m_Ref_Item_CD = nRef_Item_CD
        m_Image_Url_TX = nImage_Url_TX
        ' Flag text is not checked here. "yes", "Y" or a lone space are all stored unchanged.
        m_Tax_YN = nTax_YN
        m_Fract_YN = nFract_YN
        m_Prompt_For_Price_YN = nPrompt_For_Price_YN
        m_POS_Discountable_YN = nPOS_Discountable_YN
        m_Variable_Weight_YN = nVariable_Weight_YN
        m_Food_Stamps_YN = nFood_Stamps_YN
        m_Rain_Check_YN = nRain_Check_YN
        ' Creat_BY and Mod_BY are stored as passed. This body does not fill either one with any
        ' user name.
        m_Creat_BY = nCreat_BY
        ' The Date? is stored with its Kind. A later Creat_DT write with the same ticks but
        ' another Kind is ignored by the setter, so the Kind set here survives.
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        ' An empty nActiv_YN leaves the field empty; no default letter is supplied.
        m_Activ_YN = nActiv_YN
        m_Deposit_Item_ID = nDeposit_Item_ID
        m_Tax1_ID = nTax1_ID
        m_Tax2_ID = nTax2_ID
        m_Tax3_ID = nTax3_ID
        m_Tax4_ID = nTax4_ID
        m_Tax5_ID = nTax5_ID
        m_Tax6_ID = nTax6_ID
        ' No check relates nCategory_ID to nSub_Category_ID. Both are stored as given.
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Discontinued_YN = nDiscontinued_YN
        m_TransmitToScale_YN = nTransmitToScale_YN
        m_CalculateQtyFromPrice_YN = nCalculateQtyFromPrice_YN
        m_SendSpecialPrices_YN = nSendSpecialPrices_YN
        m_PLU_TX = nPLU_TX
        m_Override_Desc_YN = nOverride_Desc_YN
        m_Scale_Desc_TX = nScale_Desc_TX
        ' Weights are stored at full Decimal precision. No unit conversion or rounding happens in
        ' this constructor.
        m_Wrapped_Tare_Wght_NR = nWrapped_Tare_Wght_NR
        m_Unwrapped_Tare_Wght_NR = nUnwrapped_Tare_Wght_NR
        m_Ingredients_TX = nIngredients_TX
        m_Ingredients_ID = nIngredients_ID
        m_Shelf_Life_TX = nShelf_Life_TX
        m_Ref_Custom_ID = nRef_Custom_ID
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Dept_Num_ID = nDept_Num_ID
        m_Product_Life_TX = nProduct_Life_TX
        ' The target margin is taken as given, whether zero, negative or fractional.
        m_Target_Margin_NR = nTarget_Margin_NR
        m_Update_Base_Case_Costs_YN = nUpdate_Base_Case_Costs_YN
        m_Auto_Update_Cost_YN = nAuto_Update_Cost_YN
        m_Color = nColor
        m_ItemType = nItemType
        m_Custom = nCustom
        m_Unit_Name_TX = nUnit_Name_TX
        m_Dept_ID = nDept_ID
        m_Mfg_Type_CD = nMfg_Type_CD
        m_UPC_TX = nUPC_TX
        m_Average_Margin_Cost_NR = nAverage_Margin_Cost_NR
        m_Catalog_Margin_Cost_NR = nCatalog_Margin_Cost_NR
        m_Inventory_Qty_NR = nInventory_Qty_NR
        m_Last_Price_Change_DT = nLast_Price_Change_DT
        ' Example: nPriceStore 3.990 is stored as 3.990. The getter later returns 3.990 with that
        ' scale.
        m_PriceStore = nPriceStore
        m_Start_Time_DT = nStart_Time_DT
        m_Cost_Start_Time_DT = nCost_Start_Time_DT
        m_Min_Max_ID = nMin_Max_ID
        m_Warehouse_ID = nWarehouse_ID
        ' There is no check that nOrder_Min_Qty_NR is at most nOrder_Max_Qty_NR. A minimum of 10
        ' with a maximum of 5 is stored as passed.
        m_Order_Min_Qty_NR = nOrder_Min_Qty_NR
        m_Order_Max_Qty_NR = nOrder_Max_Qty_NR
        m_Primary_Item_Location_ID = nPrimary_Item_Location_ID
        m_Primary_Item_Location_Name_Tx = nPrimary_Item_Location_Name_Tx
        m_Secondary_Item_Location_ID = nSecondary_Item_Location_ID
        m_Secondary_Item_Location_Name_Tx = nSecondary_Item_Location_Name_Tx
        ' NewPrice, NewBasePrice and NewCost arrive independently. Nothing here derives one of
        ' them from the others or from PriceStore.
        m_NewPrice = nNewPrice
        m_NewBasePrice = nNewBasePrice
        m_NewCost = nNewCost
        ' This is the last write of the body. IsDeleted and m_ParentList are not written here, and
        ' nothing in this body calls a base-class member.
        m_Parent_Item_ID = nParent_Item_ID
    End Sub


    ''' <summary>
    ''' Setting this only records the collection. It does not add the object to it or remove it from
    ''' a previous one.
    ''' </summary>
    Public Property ParentList As CostChange2Collection
        Get
            ' Returns the Friend field directly. It stays Nothing on an object made by either
            ' constructor until something assigns it.
            Return m_ParentList
        End Get
        Set(value As CostChange2Collection)
            ' No check ties this value to the collection's contents. If it names a collection that
            ' does not hold this object, CancelEdit on a new object still calls Remove on that
            ' collection.
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the Original baseline. It leaves the Old snapshot and m_Editing
    ''' alone. If it runs during an edit, a later CancelEdit still goes back to the values from
    ''' BeginEdit, not to the ones accepted here. DtoGUID and IsDeleted are not part of the
    ''' baseline.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Each line reads one current field and writes only its own Org field, so the order of
        ' these lines does not affect the result.
        m_OrgItem_ID = m_Item_ID
        ' The baseline keeps "" and Nothing as stored. VB's = operator treats them as equal when
        ' Name_TX is compared with OriginalName_TX, while String.Equals does not.
        m_OrgName_TX = m_Name_TX
        m_OrgDesc_TX = m_Desc_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgColor_ID = m_Color_ID
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgImage_Url_TX = m_Image_Url_TX
        ' Example: Tax_YN is "N", AcceptChanges runs, then Tax_YN = "Y". OriginalTax_YN stays "N"
        ' until the next AcceptChanges copies "Y" here.
        m_OrgTax_YN = m_Tax_YN
        m_OrgFract_YN = m_Fract_YN
        m_OrgPrompt_For_Price_YN = m_Prompt_For_Price_YN
        m_OrgPOS_Discountable_YN = m_POS_Discountable_YN
        m_OrgVariable_Weight_YN = m_Variable_Weight_YN
        m_OrgFood_Stamps_YN = m_Food_Stamps_YN
        m_OrgRain_Check_YN = m_Rain_Check_YN
        m_OrgCreat_BY = m_Creat_BY
        ' The Date? is copied with its Kind, so OriginalCreat_DT reports exactly the stored value,
        ' not a converted one.
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgDeposit_Item_ID = m_Deposit_Item_ID
        ' Each tax slot is baselined separately, so comparing Tax1_ID with OriginalTax1_ID shows
        ' changes to that slot only.
        m_OrgTax1_ID = m_Tax1_ID
        m_OrgTax2_ID = m_Tax2_ID
        m_OrgTax3_ID = m_Tax3_ID
        m_OrgTax4_ID = m_Tax4_ID
        m_OrgTax5_ID = m_Tax5_ID
        m_OrgTax6_ID = m_Tax6_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgDiscontinued_YN = m_Discontinued_YN
        m_OrgTransmitToScale_YN = m_TransmitToScale_YN
        m_OrgCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
        m_OrgSendSpecialPrices_YN = m_SendSpecialPrices_YN
        ' PLU text is baselined exactly, so "042" stays "042" in OriginalPLU_TX.
        m_OrgPLU_TX = m_PLU_TX
        m_OrgOverride_Desc_YN = m_Override_Desc_YN
        m_OrgScale_Desc_TX = m_Scale_Desc_TX
        m_OrgWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
        m_OrgUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
        m_OrgIngredients_TX = m_Ingredients_TX
        m_OrgIngredients_ID = m_Ingredients_ID
        m_OrgShelf_Life_TX = m_Shelf_Life_TX
        m_OrgRef_Custom_ID = m_Ref_Custom_ID
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgDept_Num_ID = m_Dept_Num_ID
        m_OrgProduct_Life_TX = m_Product_Life_TX
        ' Example: a Target_Margin_NR of 0.25 is baselined as 0.25. Setting 0.250 later leaves
        ' both the current value and this baseline at 0.25, because the setter finds them equal.
        m_OrgTarget_Margin_NR = m_Target_Margin_NR
        m_OrgUpdate_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
        m_OrgAuto_Update_Cost_YN = m_Auto_Update_Cost_YN
        m_OrgColor = m_Color
        m_OrgItemType = m_ItemType
        m_OrgCustom = m_Custom
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgDept_ID = m_Dept_ID
        m_OrgMfg_Type_CD = m_Mfg_Type_CD
        m_OrgUPC_TX = m_UPC_TX
        m_OrgAverage_Margin_Cost_NR = m_Average_Margin_Cost_NR
        m_OrgCatalog_Margin_Cost_NR = m_Catalog_Margin_Cost_NR
        m_OrgInventory_Qty_NR = m_Inventory_Qty_NR
        m_OrgLast_Price_Change_DT = m_Last_Price_Change_DT
        ' After this line, PriceStore and OriginalPriceStore match. If PriceStore then goes from
        ' 3.99 to 4.49, OriginalPriceStore stays at 3.99.
        m_OrgPriceStore = m_PriceStore
        m_OrgStart_Time_DT = m_Start_Time_DT
        m_OrgCost_Start_Time_DT = m_Cost_Start_Time_DT
        m_OrgMin_Max_ID = m_Min_Max_ID
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgOrder_Min_Qty_NR = m_Order_Min_Qty_NR
        m_OrgOrder_Max_Qty_NR = m_Order_Max_Qty_NR
        m_OrgPrimary_Item_Location_ID = m_Primary_Item_Location_ID
        m_OrgPrimary_Item_Location_Name_Tx = m_Primary_Item_Location_Name_Tx
        m_OrgSecondary_Item_Location_ID = m_Secondary_Item_Location_ID
        m_OrgSecondary_Item_Location_Name_Tx = m_Secondary_Item_Location_Name_Tx
        ' OriginalNewPrice, OriginalNewBasePrice and OriginalNewCost are set from the three New*
        ' fields in the same call. Right after AcceptChanges all three equal their current values.
        m_OrgNewPrice = m_NewPrice
        m_OrgNewBasePrice = m_NewBasePrice
        m_OrgNewCost = m_NewCost
        m_OrgParent_Item_ID = m_Parent_Item_ID
        ' The base call comes last, so by the time it runs, every Original field already matches
        ' the current value.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only on the first call of an edit. Repeated BeginEdit calls keep that
    ''' first snapshot, so CancelEdit returns to the state before the first call, not the last one.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            ' Fields are read directly, not through properties, so no getter branch and no
            ' notification is involved in taking the snapshot.
            m_OldItem_ID = m_Item_ID
            ' A string snapshot is the same reference as the current value. Strings are immutable,
            ' so a later setter call replaces the field and leaves this copy intact.
            m_OldName_TX = m_Name_TX
            m_OldDesc_TX = m_Desc_TX
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldColor_ID = m_Color_ID
            m_OldMfg_ID = m_Mfg_ID
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldImage_Url_TX = m_Image_Url_TX
            m_OldTax_YN = m_Tax_YN
            m_OldFract_YN = m_Fract_YN
            m_OldPrompt_For_Price_YN = m_Prompt_For_Price_YN
            m_OldPOS_Discountable_YN = m_POS_Discountable_YN
            m_OldVariable_Weight_YN = m_Variable_Weight_YN
            m_OldFood_Stamps_YN = m_Food_Stamps_YN
            m_OldRain_Check_YN = m_Rain_Check_YN
            m_OldCreat_BY = m_Creat_BY
            ' Example: BeginEdit runs with Creat_DT empty, then Creat_DT is set. CancelEdit writes
            ' the empty Date? back.
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldDeposit_Item_ID = m_Deposit_Item_ID
            ' A tax slot that is empty at BeginEdit is captured as empty. CancelEdit then empties
            ' the slot again, even if a value was set during the edit.
            m_OldTax1_ID = m_Tax1_ID
            m_OldTax2_ID = m_Tax2_ID
            m_OldTax3_ID = m_Tax3_ID
            m_OldTax4_ID = m_Tax4_ID
            m_OldTax5_ID = m_Tax5_ID
            m_OldTax6_ID = m_Tax6_ID
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldDiscontinued_YN = m_Discontinued_YN
            m_OldTransmitToScale_YN = m_TransmitToScale_YN
            m_OldCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
            m_OldSendSpecialPrices_YN = m_SendSpecialPrices_YN
            m_OldPLU_TX = m_PLU_TX
            m_OldOverride_Desc_YN = m_Override_Desc_YN
            m_OldScale_Desc_TX = m_Scale_Desc_TX
            m_OldWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
            m_OldUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
            m_OldIngredients_TX = m_Ingredients_TX
            m_OldIngredients_ID = m_Ingredients_ID
            m_OldShelf_Life_TX = m_Shelf_Life_TX
            m_OldRef_Custom_ID = m_Ref_Custom_ID
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldDept_Num_ID = m_Dept_Num_ID
            m_OldProduct_Life_TX = m_Product_Life_TX
            m_OldTarget_Margin_NR = m_Target_Margin_NR
            m_OldUpdate_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
            m_OldAuto_Update_Cost_YN = m_Auto_Update_Cost_YN
            m_OldColor = m_Color
            m_OldItemType = m_ItemType
            m_OldCustom = m_Custom
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldDept_ID = m_Dept_ID
            m_OldMfg_Type_CD = m_Mfg_Type_CD
            m_OldUPC_TX = m_UPC_TX
            m_OldAverage_Margin_Cost_NR = m_Average_Margin_Cost_NR
            m_OldCatalog_Margin_Cost_NR = m_Catalog_Margin_Cost_NR
            m_OldInventory_Qty_NR = m_Inventory_Qty_NR
            m_OldLast_Price_Change_DT = m_Last_Price_Change_DT
            ' Example: PriceStore is 3.99, BeginEdit runs, PriceStore = 4.49, and BeginEdit runs
            ' again. m_OldPriceStore still holds 3.99, so CancelEdit returns to 3.99, not 4.49.
            m_OldPriceStore = m_PriceStore
            m_OldStart_Time_DT = m_Start_Time_DT
            m_OldCost_Start_Time_DT = m_Cost_Start_Time_DT
            m_OldMin_Max_ID = m_Min_Max_ID
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldOrder_Min_Qty_NR = m_Order_Min_Qty_NR
            m_OldOrder_Max_Qty_NR = m_Order_Max_Qty_NR
            m_OldPrimary_Item_Location_ID = m_Primary_Item_Location_ID
            m_OldPrimary_Item_Location_Name_Tx = m_Primary_Item_Location_Name_Tx
            m_OldSecondary_Item_Location_ID = m_Secondary_Item_Location_ID
            m_OldSecondary_Item_Location_Name_Tx = m_Secondary_Item_Location_Name_Tx
            m_OldNewPrice = m_NewPrice
            m_OldNewBasePrice = m_NewBasePrice
            m_OldNewCost = m_NewCost
            ' The snapshot ends here. No record is kept of which fields change later, so
            ' CancelEdit rewrites every field, changed or not.
            m_OldParent_Item_ID = m_Parent_Item_ID
        End If
        ' The flag is set on every call, after any snapshot, so later calls within the same edit
        ' skip the copy above.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the BeginEdit snapshot by writing the fields directly. No NotifyPropertyChanged is
    ''' raised, so listeners bound to the properties are not told that values reverted. The Original
    ''' baseline is not affected.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' Item_ID is restored first, but each line writes one field from its own snapshot, so
            ' the order of the lines carries no meaning.
            m_Item_ID = m_OldItem_ID
            ' Direct assignment skips the empty rule. Example: Nothing is snapshotted, then "abc"
            ' and "" are set during the edit; this line makes Name_TX Nothing again, where a
            ' setter call with Nothing would have kept the "".
            m_Name_TX = m_OldName_TX
            m_Desc_TX = m_OldDesc_TX
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Color_ID = m_OldColor_ID
            m_Mfg_ID = m_OldMfg_ID
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Image_Url_TX = m_OldImage_Url_TX
            ' Example: Tax_YN is "N" at BeginEdit and "Y" during the edit. This line writes "N"
            ' back and leaves OriginalTax_YN untouched.
            m_Tax_YN = m_OldTax_YN
            m_Fract_YN = m_OldFract_YN
            m_Prompt_For_Price_YN = m_OldPrompt_For_Price_YN
            m_POS_Discountable_YN = m_OldPOS_Discountable_YN
            m_Variable_Weight_YN = m_OldVariable_Weight_YN
            m_Food_Stamps_YN = m_OldFood_Stamps_YN
            m_Rain_Check_YN = m_OldRain_Check_YN
            m_Creat_BY = m_OldCreat_BY
            ' Creat_DT returns to the exact snapshot value, Kind included, because no equality
            ' test stands between the snapshot and the field.
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_Deposit_Item_ID = m_OldDeposit_Item_ID
            ' Tax slots are restored one by one. A slot that was not touched during the edit is
            ' rewritten with the value it already holds.
            m_Tax1_ID = m_OldTax1_ID
            m_Tax2_ID = m_OldTax2_ID
            m_Tax3_ID = m_OldTax3_ID
            m_Tax4_ID = m_OldTax4_ID
            m_Tax5_ID = m_OldTax5_ID
            m_Tax6_ID = m_OldTax6_ID
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Discontinued_YN = m_OldDiscontinued_YN
            ' Every Y/N flag comes back as the exact text that was snapshotted, case included.
            m_TransmitToScale_YN = m_OldTransmitToScale_YN
            m_CalculateQtyFromPrice_YN = m_OldCalculateQtyFromPrice_YN
            m_SendSpecialPrices_YN = m_OldSendSpecialPrices_YN
            m_PLU_TX = m_OldPLU_TX
            m_Override_Desc_YN = m_OldOverride_Desc_YN
            m_Scale_Desc_TX = m_OldScale_Desc_TX
            m_Wrapped_Tare_Wght_NR = m_OldWrapped_Tare_Wght_NR
            m_Unwrapped_Tare_Wght_NR = m_OldUnwrapped_Tare_Wght_NR
            m_Ingredients_TX = m_OldIngredients_TX
            m_Ingredients_ID = m_OldIngredients_ID
            m_Shelf_Life_TX = m_OldShelf_Life_TX
            m_Ref_Custom_ID = m_OldRef_Custom_ID
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Dept_Num_ID = m_OldDept_Num_ID
            m_Product_Life_TX = m_OldProduct_Life_TX
            m_Target_Margin_NR = m_OldTarget_Margin_NR
            m_Update_Base_Case_Costs_YN = m_OldUpdate_Base_Case_Costs_YN
            m_Auto_Update_Cost_YN = m_OldAuto_Update_Cost_YN
            m_Color = m_OldColor
            m_ItemType = m_OldItemType
            m_Custom = m_OldCustom
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Dept_ID = m_OldDept_ID
            m_Mfg_Type_CD = m_OldMfg_Type_CD
            m_UPC_TX = m_OldUPC_TX
            m_Average_Margin_Cost_NR = m_OldAverage_Margin_Cost_NR
            m_Catalog_Margin_Cost_NR = m_OldCatalog_Margin_Cost_NR
            m_Inventory_Qty_NR = m_OldInventory_Qty_NR
            m_Last_Price_Change_DT = m_OldLast_Price_Change_DT
            ' Example: PriceStore is 3.99 at BeginEdit and 4.49 now. After this line PriceStore
            ' reads 3.99 again, and OriginalPriceStore is unchanged.
            m_PriceStore = m_OldPriceStore
            m_Start_Time_DT = m_OldStart_Time_DT
            m_Cost_Start_Time_DT = m_OldCost_Start_Time_DT
            m_Min_Max_ID = m_OldMin_Max_ID
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Order_Min_Qty_NR = m_OldOrder_Min_Qty_NR
            m_Order_Max_Qty_NR = m_OldOrder_Max_Qty_NR
            m_Primary_Item_Location_ID = m_OldPrimary_Item_Location_ID
            m_Primary_Item_Location_Name_Tx = m_OldPrimary_Item_Location_Name_Tx
            m_Secondary_Item_Location_ID = m_OldSecondary_Item_Location_ID
            m_Secondary_Item_Location_Name_Tx = m_OldSecondary_Item_Location_Name_Tx
            ' The three New* fields are written back from their own snapshots. No price or cost is
            ' recalculated on cancel.
            m_NewPrice = m_OldNewPrice
            m_NewBasePrice = m_OldNewBasePrice
            m_NewCost = m_OldNewCost
            ' Restoring ends with Parent_Item_ID. m_DtoGUID, IsDeleted and m_Dto are not in the
            ' snapshot, so a LoadDataFromDto or GetDto during the edit is not undone for them.
            m_Parent_Item_ID = m_OldParent_Item_ID
        End If
        ' This removal sits outside the m_Editing check, so a new object in a parent list leaves
        ' that list on any CancelEdit, even when BeginEdit was never called. The values are
        ' restored first, so the object is already reverted when Remove runs. Not binds looser
        ' than Is here, so the test reads as m_NewObject and (m_ParentList is not Nothing).
        If m_NewObject And Not m_ParentList Is Nothing Then
            ' m_ParentList is not cleared after Remove, so ParentList still returns the collection
            ' this object was removed from.
            m_ParentList.Remove(Me)
        End If
        ' The flag is cleared even if no edit was open, so the next BeginEdit takes a fresh
        ' snapshot.
        m_Editing = False
    End Sub

#Region "Public Properties"

    ''' <summary>
    ''' No change test and no notification. This is the value GetDto writes into the dto and
    ''' LoadDataFromDto reads back, so it follows an object through a round trip. GetClone gives the
    ''' copy a new one.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set
            ' Any Guid is accepted, duplicates included. Nothing here checks that two objects
            ' carry different values.
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The long constructor, BeginEdit, CancelEdit and AcceptChanges touch this field directly.
    ''' Only the Item_ID setter applies the change test and calls NotifyPropertyChanged.
    ''' </summary>
    Private m_Item_ID As Decimal?

    Public Property Item_ID() As Decimal?
        Get
            ' Returning Nothing gives back an empty Decimal?, so this getter returns exactly the
            ' stored value in both branches. Callers can treat it as a plain read.
            If m_Item_ID.HasValue = False Then
                ' Nothing converts to an empty Decimal? here because the return type is nullable,
                ' so the caller gets no value rather than zero.
                Return Nothing
            Else
                ' .Value cannot throw in this branch, because the If has already ruled out an
                ' empty field. The Decimal is widened back to Decimal? on return with its scale
                ' intact.
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' A write counts as a change in three cases: empty to value, value to empty, or one
            ' value to a different value. Writing the same value, or Nothing over Nothing, stores
            ' nothing and raises no notification. Decimal equality ignores scale: with 1.50
            ' stored, setting 1.5 is no change, so the field keeps 1.50 with its two decimals. The
            ' field is assigned before NotifyPropertyChanged, so a handler that reads the property
            ' sees the new value.
            If Value.HasValue = True And m_Item_ID.HasValue = False Then
                ' Example: the field is empty and Value is 12. The field takes 12, and one Item_ID
                ' notification follows.
                m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue = True And Value.HasValue = False Then
                ' Example: the field holds 12 and Value is Nothing. The field becomes empty, not
                ' zero.
                m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue = True AndAlso m_Item_ID.HasValue = True AndAlso Not Value.Equals(m_Item_ID) Then
                ' Example: the field holds 12 and Value is 13. Equals compares the boxed stored
                ' value numerically, finds them unequal, and this branch stores 13.
                m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            End If
        End Set

    End Property
    ''' <summary>
    ''' The long constructor and CancelEdit write this field without the setter, so it can hold ""
    ''' in cases where the setter would have kept Nothing.
    ''' </summary>
    Private m_Name_TX As String

    Public Property Name_TX() As String
        Get
            ' The field is returned as stored, so "" and Nothing both reach callers unchanged.
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same empty state. With Nothing stored, setting "" stores
            ' nothing and raises nothing, so the field stays Nothing. With "" stored, setting
            ' Nothing leaves "". Going from "abc" to "" or Nothing stores exactly what was passed.
            ' The comparison is ordinal and case-sensitive, so "abc" to "ABC" is a change. A lone
            ' space is a value, not empty.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                ' Example: Nothing is stored and Value is "abc". The field takes "abc" and Name_TX
                ' is notified.
                m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                ' Example: "abc" is stored and Value is "". The field becomes "", not Nothing,
                ' because Value is stored as passed.
                m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                ' Example: "abc" is stored and Value is "abd". The comparison finds a difference,
                ' so the field takes "abd".
                m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            End If
        End Set

    End Property
    Private m_Desc_TX As String

    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Desc_TX) Then
                ' Example: Desc_TX is Nothing and Value is "Red apple". The first branch stores it
                ' and notifies Desc_TX.
                m_Desc_TX = Value
                Me.NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_Desc_TX = Value
                Me.NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) AndAlso Not Value.Equals(m_Desc_TX) Then
                m_Desc_TX = Value
                Me.NotifyPropertyChanged("Desc_TX")
            End If
        End Set

    End Property
    Private m_Style_TX As String

    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX. Trailing spaces make a different value.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = Value
                Me.NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) Then
                m_Style_TX = Value
                Me.NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not Value.Equals(m_Style_TX) Then
                m_Style_TX = Value
                Me.NotifyPropertyChanged("Style_TX")
            End If
        End Set

    End Property
    Private m_Size_TX As String

    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX. "M" and "m" count as different sizes.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = Value
                Me.NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
                m_Size_TX = Value
                Me.NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX) Then
                m_Size_TX = Value
                Me.NotifyPropertyChanged("Size_TX")
            End If
        End Set

    End Property
    Private m_Color_ID As Decimal?

    Public Property Color_ID() As Decimal?
        Get
            If m_Color_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Color_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. 7 and 7.0 count as equal, so no notification is
            ' raised.
            If Value.HasValue = True And m_Color_ID.HasValue = False Then
                m_Color_ID = Value
                Me.NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID.HasValue = True And Value.HasValue = False Then
                m_Color_ID = Value
                Me.NotifyPropertyChanged("Color_ID")
            ElseIf Value.HasValue = True AndAlso m_Color_ID.HasValue = True AndAlso Not Value.Equals(m_Color_ID) Then
                m_Color_ID = Value
                Me.NotifyPropertyChanged("Color_ID")
            End If
        End Set

    End Property
    Private m_Mfg_ID As Decimal?

    Public Property Mfg_ID() As Decimal?
        Get
            If m_Mfg_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Mfg_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID.
            If Value.HasValue = True And m_Mfg_ID.HasValue = False Then
                m_Mfg_ID = Value
                Me.NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue = True And Value.HasValue = False Then
                m_Mfg_ID = Value
                Me.NotifyPropertyChanged("Mfg_ID")
            ElseIf Value.HasValue = True AndAlso m_Mfg_ID.HasValue = True AndAlso Not Value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = Value
                Me.NotifyPropertyChanged("Mfg_ID")
            End If
        End Set

    End Property
    Private m_Ref_Item_CD As String

    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX. Codes that differ only in case count as a
            ' change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                Me.NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Item_CD = Value
                Me.NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not Value.Equals(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                Me.NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set

    End Property
    Private m_Image_Url_TX As String

    Public Property Image_Url_TX() As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX. The text is not checked for form.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Image_Url_TX) Then
                ' Example: Value "  logo  " over an empty field is stored with its spaces, since
                ' nothing here trims.
                m_Image_Url_TX = Value
                Me.NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(m_Image_Url_TX) And String.IsNullOrEmpty(Value) Then
                m_Image_Url_TX = Value
                Me.NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Image_Url_TX) AndAlso Not Value.Equals(m_Image_Url_TX) Then
                m_Image_Url_TX = Value
                Me.NotifyPropertyChanged("Image_Url_TX")
            End If
        End Set

    End Property
    Private m_Tax_YN As String

    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal Value As String)
            ' Any text is accepted. Only emptiness and exact ordinal equality are tested, so "y"
            ' over "Y" is stored and notified as a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_YN) Then
                ' Example: Tax_YN is Nothing and Value is "N". The first branch stores "N", so a
                ' flag can move from empty to any letter.
                m_Tax_YN = Value
                Me.NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(Value) Then
                m_Tax_YN = Value
                Me.NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not Value.Equals(m_Tax_YN) Then
                m_Tax_YN = Value
                Me.NotifyPropertyChanged("Tax_YN")
            End If
        End Set

    End Property
    Private m_Fract_YN As String

    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN: the setter does not restrict the text to any set of
            ' letters.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fract_YN) Then
                ' Example: Fract_YN is "Y" and Value is "". The second branch stores "" and
                ' notifies. A later Fract_YN = Nothing then changes nothing.
                m_Fract_YN = Value
                Me.NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(m_Fract_YN) And String.IsNullOrEmpty(Value) Then
                m_Fract_YN = Value
                Me.NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Fract_YN) AndAlso Not Value.Equals(m_Fract_YN) Then
                m_Fract_YN = Value
                Me.NotifyPropertyChanged("Fract_YN")
            End If
        End Set

    End Property
    Private m_Prompt_For_Price_YN As String

    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = Value
                Me.NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) And String.IsNullOrEmpty(Value) Then
                m_Prompt_For_Price_YN = Value
                Me.NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) AndAlso Not Value.Equals(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = Value
                Me.NotifyPropertyChanged("Prompt_For_Price_YN")
            End If
        End Set

    End Property
    Private m_POS_Discountable_YN As String

    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = Value
                Me.NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(Value) Then
                m_POS_Discountable_YN = Value
                Me.NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_POS_Discountable_YN) AndAlso Not Value.Equals(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = Value
                Me.NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set

    End Property
    Private m_Variable_Weight_YN As String

    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = Value
                Me.NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(m_Variable_Weight_YN) And String.IsNullOrEmpty(Value) Then
                m_Variable_Weight_YN = Value
                Me.NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Variable_Weight_YN) AndAlso Not Value.Equals(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = Value
                Me.NotifyPropertyChanged("Variable_Weight_YN")
            End If
        End Set

    End Property
    Private m_Food_Stamps_YN As String

    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = Value
                Me.NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(Value) Then
                m_Food_Stamps_YN = Value
                Me.NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso Not Value.Equals(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = Value
                Me.NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set

    End Property
    Private m_Rain_Check_YN As String

    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Rain_Check_YN) Then
                m_Rain_Check_YN = Value
                Me.NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(m_Rain_Check_YN) And String.IsNullOrEmpty(Value) Then
                m_Rain_Check_YN = Value
                Me.NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Rain_Check_YN) AndAlso Not Value.Equals(m_Rain_Check_YN) Then
                m_Rain_Check_YN = Value
                Me.NotifyPropertyChanged("Rain_Check_YN")
            End If
        End Set

    End Property
    Private m_Creat_BY As String

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                ' This branch is not reached when the same text is written again. With "abc"
                ' stored, writing "abc" stores and notifies nothing.
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set

    End Property
    Private m_Creat_DT As Date?

    Public Property Creat_DT() As Date?
        Get
            ' An empty field gives an empty Date?, not Date.MinValue, because Nothing converts to
            ' the nullable return type here.
            If m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                ' .Value yields a Date, which is widened back to Date? with its Kind intact.
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Date?)
            ' This follows the Item_ID rules. DateTime equality compares ticks only: a value with
            ' the same ticks but a different Kind counts as no change, and the stored Kind is
            ' kept.
            If Value.HasValue = True And m_Creat_DT.HasValue = False Then
                ' Example: Creat_DT is empty and a date is passed. The field takes it, and
                ' Creat_DT is notified once.
                m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And Value.HasValue = False Then
                m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue = True AndAlso m_Creat_DT.HasValue = True AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set

    End Property
    Private m_Mod_BY As String

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX. Nothing here fills it in when another field
            ' changes.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                ' Example: Mod_BY is "user1" and Value is "User1". The ordinal comparison finds a
                ' difference, so the new casing is stored.
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set

    End Property
    Private m_Mod_DT As Date?

    Public Property Mod_DT() As Date?
        Get
            If m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As Date?)
            ' Same rules as Creat_DT. It is not updated automatically when other properties
            ' change.
            If Value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And Value.HasValue = False Then
                m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue = True AndAlso m_Mod_DT.HasValue = True AndAlso Not Value.Equals(m_Mod_DT) Then
                ' Example: Mod_DT holds one time and Value is one tick later. The two are unequal,
                ' so even a one-tick difference is stored and notified.
                m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set

    End Property
    Private m_Activ_YN As String

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set

    End Property
    Private m_Deposit_Item_ID As Decimal?

    Public Property Deposit_Item_ID() As Decimal?
        Get
            If m_Deposit_Item_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Deposit_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID.
            If Value.HasValue = True And m_Deposit_Item_ID.HasValue = False Then
                m_Deposit_Item_ID = Value
                Me.NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf m_Deposit_Item_ID.HasValue = True And Value.HasValue = False Then
                m_Deposit_Item_ID = Value
                Me.NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf Value.HasValue = True AndAlso m_Deposit_Item_ID.HasValue = True AndAlso Not Value.Equals(m_Deposit_Item_ID) Then
                m_Deposit_Item_ID = Value
                Me.NotifyPropertyChanged("Deposit_Item_ID")
            End If
        End Set

    End Property
    Private m_Tax1_ID As Decimal?

    Public Property Tax1_ID() As Decimal?
        Get
            If m_Tax1_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Tax1_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. The six tax slots are independent, and nothing
            ' here stops two of them from holding the same value.
            If Value.HasValue = True And m_Tax1_ID.HasValue = False Then
                ' Example: Tax1_ID is empty and Value is 2. The value is stored and notified, and
                ' no other tax slot is looked at.
                m_Tax1_ID = Value
                Me.NotifyPropertyChanged("Tax1_ID")
            ElseIf m_Tax1_ID.HasValue = True And Value.HasValue = False Then
                m_Tax1_ID = Value
                Me.NotifyPropertyChanged("Tax1_ID")
            ElseIf Value.HasValue = True AndAlso m_Tax1_ID.HasValue = True AndAlso Not Value.Equals(m_Tax1_ID) Then
                ' Example: Tax1_ID is 2 and Value is 0. Zero is a value, not empty, so this branch
                ' stores 0.
                m_Tax1_ID = Value
                Me.NotifyPropertyChanged("Tax1_ID")
            End If
        End Set

    End Property
    Private m_Tax2_ID As Decimal?

    Public Property Tax2_ID() As Decimal?
        Get
            If m_Tax2_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Tax2_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID.
            If Value.HasValue = True And m_Tax2_ID.HasValue = False Then
                m_Tax2_ID = Value
                Me.NotifyPropertyChanged("Tax2_ID")
            ElseIf m_Tax2_ID.HasValue = True And Value.HasValue = False Then
                m_Tax2_ID = Value
                Me.NotifyPropertyChanged("Tax2_ID")
            ElseIf Value.HasValue = True AndAlso m_Tax2_ID.HasValue = True AndAlso Not Value.Equals(m_Tax2_ID) Then
                m_Tax2_ID = Value
                Me.NotifyPropertyChanged("Tax2_ID")
            End If
        End Set

    End Property
    Private m_Tax3_ID As Decimal?

    Public Property Tax3_ID() As Decimal?
        Get
            If m_Tax3_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Tax3_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID.
            If Value.HasValue = True And m_Tax3_ID.HasValue = False Then
                m_Tax3_ID = Value
                Me.NotifyPropertyChanged("Tax3_ID")
            ElseIf m_Tax3_ID.HasValue = True And Value.HasValue = False Then
                m_Tax3_ID = Value
                Me.NotifyPropertyChanged("Tax3_ID")
            ElseIf Value.HasValue = True AndAlso m_Tax3_ID.HasValue = True AndAlso Not Value.Equals(m_Tax3_ID) Then
                m_Tax3_ID = Value
                Me.NotifyPropertyChanged("Tax3_ID")
            End If
        End Set

    End Property
    Private m_Tax4_ID As Decimal?

    Public Property Tax4_ID() As Decimal?
        Get
            If m_Tax4_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Tax4_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID.
            If Value.HasValue = True And m_Tax4_ID.HasValue = False Then
                m_Tax4_ID = Value
                Me.NotifyPropertyChanged("Tax4_ID")
            ElseIf m_Tax4_ID.HasValue = True And Value.HasValue = False Then
                m_Tax4_ID = Value
                Me.NotifyPropertyChanged("Tax4_ID")
            ElseIf Value.HasValue = True AndAlso m_Tax4_ID.HasValue = True AndAlso Not Value.Equals(m_Tax4_ID) Then
                m_Tax4_ID = Value
                Me.NotifyPropertyChanged("Tax4_ID")
            End If
        End Set

    End Property
    Private m_Tax5_ID As Decimal?

    Public Property Tax5_ID() As Decimal?
        Get
            If m_Tax5_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Tax5_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID.
            If Value.HasValue = True And m_Tax5_ID.HasValue = False Then
                m_Tax5_ID = Value
                Me.NotifyPropertyChanged("Tax5_ID")
            ElseIf m_Tax5_ID.HasValue = True And Value.HasValue = False Then
                m_Tax5_ID = Value
                Me.NotifyPropertyChanged("Tax5_ID")
            ElseIf Value.HasValue = True AndAlso m_Tax5_ID.HasValue = True AndAlso Not Value.Equals(m_Tax5_ID) Then
                m_Tax5_ID = Value
                Me.NotifyPropertyChanged("Tax5_ID")
            End If
        End Set

    End Property
    Private m_Tax6_ID As Decimal?

    Public Property Tax6_ID() As Decimal?
        Get
            If m_Tax6_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Tax6_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID.
            If Value.HasValue = True And m_Tax6_ID.HasValue = False Then
                m_Tax6_ID = Value
                Me.NotifyPropertyChanged("Tax6_ID")
            ElseIf m_Tax6_ID.HasValue = True And Value.HasValue = False Then
                m_Tax6_ID = Value
                Me.NotifyPropertyChanged("Tax6_ID")
            ElseIf Value.HasValue = True AndAlso m_Tax6_ID.HasValue = True AndAlso Not Value.Equals(m_Tax6_ID) Then
                m_Tax6_ID = Value
                Me.NotifyPropertyChanged("Tax6_ID")
            End If
        End Set

    End Property
    Private m_Category_ID As Decimal?

    Public Property Category_ID() As Decimal?
        Get
            If m_Category_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Category_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. The setter does not compare it with
            ' Sub_Category_ID.
            If Value.HasValue = True And m_Category_ID.HasValue = False Then
                m_Category_ID = Value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue = True And Value.HasValue = False Then
                m_Category_ID = Value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf Value.HasValue = True AndAlso m_Category_ID.HasValue = True AndAlso Not Value.Equals(m_Category_ID) Then
                m_Category_ID = Value
                Me.NotifyPropertyChanged("Category_ID")
            End If
        End Set

    End Property
    Private m_Sub_Category_ID As Decimal?

    Public Property Sub_Category_ID() As Decimal?
        Get
            If m_Sub_Category_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Sub_Category_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID.
            If Value.HasValue = True And m_Sub_Category_ID.HasValue = False Then
                ' Example: Sub_Category_ID is empty and Value is 12. It is stored and notified
                ' whether or not Category_ID is set.
                m_Sub_Category_ID = Value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue = True And Value.HasValue = False Then
                m_Sub_Category_ID = Value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Value.HasValue = True AndAlso m_Sub_Category_ID.HasValue = True AndAlso Not Value.Equals(m_Sub_Category_ID) Then
                m_Sub_Category_ID = Value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set

    End Property
    Private m_Discontinued_YN As String

    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
                m_Discontinued_YN = Value
                Me.NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(Value) Then
                m_Discontinued_YN = Value
                Me.NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Discontinued_YN) AndAlso Not Value.Equals(m_Discontinued_YN) Then
                m_Discontinued_YN = Value
                Me.NotifyPropertyChanged("Discontinued_YN")
            End If
        End Set

    End Property
    Private m_TransmitToScale_YN As String

    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_TransmitToScale_YN) Then
                ' This setter stores the text and notifies TransmitToScale_YN, and does nothing
                ' else.
                m_TransmitToScale_YN = Value
                Me.NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(Value) Then
                m_TransmitToScale_YN = Value
                Me.NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_TransmitToScale_YN) AndAlso Not Value.Equals(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = Value
                Me.NotifyPropertyChanged("TransmitToScale_YN")
            End If
        End Set

    End Property
    Private m_CalculateQtyFromPrice_YN As String

    Public Property CalculateQtyFromPrice_YN() As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) Then
                m_CalculateQtyFromPrice_YN = Value
                Me.NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) And String.IsNullOrEmpty(Value) Then
                m_CalculateQtyFromPrice_YN = Value
                Me.NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) AndAlso Not Value.Equals(m_CalculateQtyFromPrice_YN) Then
                m_CalculateQtyFromPrice_YN = Value
                Me.NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            End If
        End Set

    End Property
    Private m_SendSpecialPrices_YN As String

    Public Property SendSpecialPrices_YN() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SendSpecialPrices_YN) Then
                m_SendSpecialPrices_YN = Value
                Me.NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) And String.IsNullOrEmpty(Value) Then
                m_SendSpecialPrices_YN = Value
                Me.NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) AndAlso Not Value.Equals(m_SendSpecialPrices_YN) Then
                m_SendSpecialPrices_YN = Value
                Me.NotifyPropertyChanged("SendSpecialPrices_YN")
            End If
        End Set

    End Property
    Private m_PLU_TX As String

    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX. It is kept as text, so "042" and "42" are
            ' different values.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PLU_TX) Then
                m_PLU_TX = Value
                Me.NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(Value) Then
                m_PLU_TX = Value
                Me.NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) AndAlso Not Value.Equals(m_PLU_TX) Then
                m_PLU_TX = Value
                Me.NotifyPropertyChanged("PLU_TX")
            End If
        End Set

    End Property
    Private m_Override_Desc_YN As String

    Public Property Override_Desc_YN() As String
        Get
            Return m_Override_Desc_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Override_Desc_YN) Then
                m_Override_Desc_YN = Value
                Me.NotifyPropertyChanged("Override_Desc_YN")
            ElseIf Not String.IsNullOrEmpty(m_Override_Desc_YN) And String.IsNullOrEmpty(Value) Then
                m_Override_Desc_YN = Value
                Me.NotifyPropertyChanged("Override_Desc_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Override_Desc_YN) AndAlso Not Value.Equals(m_Override_Desc_YN) Then
                m_Override_Desc_YN = Value
                Me.NotifyPropertyChanged("Override_Desc_YN")
            End If
        End Set

    End Property
    Private m_Scale_Desc_TX As String

    Public Property Scale_Desc_TX() As String
        Get
            Return m_Scale_Desc_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX. No length limit is applied here.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Scale_Desc_TX) Then
                m_Scale_Desc_TX = Value
                Me.NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Scale_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_Scale_Desc_TX = Value
                Me.NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Scale_Desc_TX) AndAlso Not Value.Equals(m_Scale_Desc_TX) Then
                m_Scale_Desc_TX = Value
                Me.NotifyPropertyChanged("Scale_Desc_TX")
            End If
        End Set

    End Property
    Private m_Wrapped_Tare_Wght_NR As Decimal?

    Public Property Wrapped_Tare_Wght_NR() As Decimal?
        Get
            If m_Wrapped_Tare_Wght_NR.HasValue = False Then
                Return Nothing
            Else
                Return m_Wrapped_Tare_Wght_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. 0.10 over 0.1 is no change, and the stored scale
            ' is kept.
            If Value.HasValue = True And m_Wrapped_Tare_Wght_NR.HasValue = False Then
                ' Example: the field is empty and Value is 0. Zero has a value, so it is stored
                ' and notified rather than treated as empty.
                m_Wrapped_Tare_Wght_NR = Value
                Me.NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf m_Wrapped_Tare_Wght_NR.HasValue = True And Value.HasValue = False Then
                m_Wrapped_Tare_Wght_NR = Value
                Me.NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf Value.HasValue = True AndAlso m_Wrapped_Tare_Wght_NR.HasValue = True AndAlso Not Value.Equals(m_Wrapped_Tare_Wght_NR) Then
                m_Wrapped_Tare_Wght_NR = Value
                Me.NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            End If
        End Set

    End Property
    Private m_Unwrapped_Tare_Wght_NR As Decimal?

    Public Property Unwrapped_Tare_Wght_NR() As Decimal?
        Get
            If m_Unwrapped_Tare_Wght_NR.HasValue = False Then
                Return Nothing
            Else
                Return m_Unwrapped_Tare_Wght_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. The value is not compared with the wrapped
            ' weight.
            If Value.HasValue = True And m_Unwrapped_Tare_Wght_NR.HasValue = False Then
                m_Unwrapped_Tare_Wght_NR = Value
                Me.NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf m_Unwrapped_Tare_Wght_NR.HasValue = True And Value.HasValue = False Then
                m_Unwrapped_Tare_Wght_NR = Value
                Me.NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf Value.HasValue = True AndAlso m_Unwrapped_Tare_Wght_NR.HasValue = True AndAlso Not Value.Equals(m_Unwrapped_Tare_Wght_NR) Then
                m_Unwrapped_Tare_Wght_NR = Value
                Me.NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            End If
        End Set

    End Property
    Private m_Ingredients_TX As String

    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ingredients_TX) Then
                ' Example: an ingredient text with line breaks is stored exactly, because the
                ' setter only tests emptiness and equality.
                m_Ingredients_TX = Value
                Me.NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(Value) Then
                m_Ingredients_TX = Value
                Me.NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ingredients_TX) AndAlso Not Value.Equals(m_Ingredients_TX) Then
                m_Ingredients_TX = Value
                Me.NotifyPropertyChanged("Ingredients_TX")
            End If
        End Set

    End Property
    Private m_Ingredients_ID As Decimal?

    Public Property Ingredients_ID() As Decimal?
        Get
            If m_Ingredients_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Ingredients_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. The setter does not compare it with
            ' Ingredients_TX.
            If Value.HasValue = True And m_Ingredients_ID.HasValue = False Then
                m_Ingredients_ID = Value
                Me.NotifyPropertyChanged("Ingredients_ID")
            ElseIf m_Ingredients_ID.HasValue = True And Value.HasValue = False Then
                m_Ingredients_ID = Value
                Me.NotifyPropertyChanged("Ingredients_ID")
            ElseIf Value.HasValue = True AndAlso m_Ingredients_ID.HasValue = True AndAlso Not Value.Equals(m_Ingredients_ID) Then
                m_Ingredients_ID = Value
                Me.NotifyPropertyChanged("Ingredients_ID")
            End If
        End Set

    End Property
    Private m_Shelf_Life_TX As String

    Public Property Shelf_Life_TX() As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Shelf_Life_TX) Then
                m_Shelf_Life_TX = Value
                Me.NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf Not String.IsNullOrEmpty(m_Shelf_Life_TX) And String.IsNullOrEmpty(Value) Then
                m_Shelf_Life_TX = Value
                Me.NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Shelf_Life_TX) AndAlso Not Value.Equals(m_Shelf_Life_TX) Then
                ' Example: Shelf_Life_TX is "7 days" and Value is "7 Days". The ordinal comparison
                ' finds a difference, so this branch stores the new casing.
                m_Shelf_Life_TX = Value
                Me.NotifyPropertyChanged("Shelf_Life_TX")
            End If
        End Set

    End Property
    Private m_Ref_Custom_ID As Decimal?

    Public Property Ref_Custom_ID() As Decimal?
        Get
            If m_Ref_Custom_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Ref_Custom_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID.
            If Value.HasValue = True And m_Ref_Custom_ID.HasValue = False Then
                m_Ref_Custom_ID = Value
                Me.NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf m_Ref_Custom_ID.HasValue = True And Value.HasValue = False Then
                m_Ref_Custom_ID = Value
                Me.NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf Value.HasValue = True AndAlso m_Ref_Custom_ID.HasValue = True AndAlso Not Value.Equals(m_Ref_Custom_ID) Then
                m_Ref_Custom_ID = Value
                Me.NotifyPropertyChanged("Ref_Custom_ID")
            End If
        End Set

    End Property
    Private m_Ref_Unit_CD As Decimal?

    Public Property Ref_Unit_CD() As Decimal?
        Get
            If m_Ref_Unit_CD.HasValue = False Then
                Return Nothing
            Else
                Return m_Ref_Unit_CD.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID, even though it is a number.
            If Value.HasValue = True And m_Ref_Unit_CD.HasValue = False Then
                m_Ref_Unit_CD = Value
                Me.NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue = True And Value.HasValue = False Then
                m_Ref_Unit_CD = Value
                Me.NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Value.HasValue = True AndAlso m_Ref_Unit_CD.HasValue = True AndAlso Not Value.Equals(m_Ref_Unit_CD) Then
                m_Ref_Unit_CD = Value
                Me.NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set

    End Property
    Private m_Dept_Num_ID As Decimal?

    Public Property Dept_Num_ID() As Decimal?
        Get
            If m_Dept_Num_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Dept_Num_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. The setter does not compare it with Dept_ID.
            If Value.HasValue = True And m_Dept_Num_ID.HasValue = False Then
                m_Dept_Num_ID = Value
                Me.NotifyPropertyChanged("Dept_Num_ID")
            ElseIf m_Dept_Num_ID.HasValue = True And Value.HasValue = False Then
                m_Dept_Num_ID = Value
                Me.NotifyPropertyChanged("Dept_Num_ID")
            ElseIf Value.HasValue = True AndAlso m_Dept_Num_ID.HasValue = True AndAlso Not Value.Equals(m_Dept_Num_ID) Then
                m_Dept_Num_ID = Value
                Me.NotifyPropertyChanged("Dept_Num_ID")
            End If
        End Set

    End Property
    Private m_Product_Life_TX As String

    Public Property Product_Life_TX() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Life_TX) Then
                m_Product_Life_TX = Value
                Me.NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not String.IsNullOrEmpty(m_Product_Life_TX) And String.IsNullOrEmpty(Value) Then
                m_Product_Life_TX = Value
                Me.NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Product_Life_TX) AndAlso Not Value.Equals(m_Product_Life_TX) Then
                m_Product_Life_TX = Value
                Me.NotifyPropertyChanged("Product_Life_TX")
            End If
        End Set

    End Property
    Private m_Target_Margin_NR As Decimal?

    Public Property Target_Margin_NR() As Decimal?
        Get
            If m_Target_Margin_NR.HasValue = False Then
                Return Nothing
            Else
                Return m_Target_Margin_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. No range is enforced, so zero and negative
            ' values are stored as given.
            If Value.HasValue = True And m_Target_Margin_NR.HasValue = False Then
                m_Target_Margin_NR = Value
                Me.NotifyPropertyChanged("Target_Margin_NR")
            ElseIf m_Target_Margin_NR.HasValue = True And Value.HasValue = False Then
                m_Target_Margin_NR = Value
                Me.NotifyPropertyChanged("Target_Margin_NR")
            ElseIf Value.HasValue = True AndAlso m_Target_Margin_NR.HasValue = True AndAlso Not Value.Equals(m_Target_Margin_NR) Then
                m_Target_Margin_NR = Value
                Me.NotifyPropertyChanged("Target_Margin_NR")
            End If
        End Set

    End Property
    Private m_Update_Base_Case_Costs_YN As String

    Public Property Update_Base_Case_Costs_YN() As String
        Get
            Return m_Update_Base_Case_Costs_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) Then
                ' Changing this flag stores text only. This setter updates no cost field.
                m_Update_Base_Case_Costs_YN = Value
                Me.NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            ElseIf Not String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) And String.IsNullOrEmpty(Value) Then
                m_Update_Base_Case_Costs_YN = Value
                Me.NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) AndAlso Not Value.Equals(m_Update_Base_Case_Costs_YN) Then
                m_Update_Base_Case_Costs_YN = Value
                Me.NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            End If
        End Set

    End Property
    Private m_Auto_Update_Cost_YN As String

    Public Property Auto_Update_Cost_YN() As String
        Get
            Return m_Auto_Update_Cost_YN
        End Get
        Set(ByVal Value As String)
            ' The same rule as Tax_YN applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Auto_Update_Cost_YN) Then
                ' This setter leaves NewCost and the margin fields untouched and notifies only
                ' Auto_Update_Cost_YN.
                m_Auto_Update_Cost_YN = Value
                Me.NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf Not String.IsNullOrEmpty(m_Auto_Update_Cost_YN) And String.IsNullOrEmpty(Value) Then
                m_Auto_Update_Cost_YN = Value
                Me.NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Auto_Update_Cost_YN) AndAlso Not Value.Equals(m_Auto_Update_Cost_YN) Then
                m_Auto_Update_Cost_YN = Value
                Me.NotifyPropertyChanged("Auto_Update_Cost_YN")
            End If
        End Set

    End Property
    Private m_Color As String

    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX. The setter does not compare it with
            ' Color_ID.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Color) Then
                ' Example: Color is "Red" and Color_ID is 4, then Color = "Blue". Only the string
                ' field changes, and only Color is notified.
                m_Color = Value
                Me.NotifyPropertyChanged("Color")
            ElseIf Not String.IsNullOrEmpty(m_Color) And String.IsNullOrEmpty(Value) Then
                m_Color = Value
                Me.NotifyPropertyChanged("Color")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color) AndAlso Not Value.Equals(m_Color) Then
                m_Color = Value
                Me.NotifyPropertyChanged("Color")
            End If
        End Set

    End Property
    Private m_ItemType As String

    Public Property ItemType() As String
        Get
            Return m_ItemType
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemType) Then
                m_ItemType = Value
                Me.NotifyPropertyChanged("ItemType")
            ElseIf Not String.IsNullOrEmpty(m_ItemType) And String.IsNullOrEmpty(Value) Then
                m_ItemType = Value
                Me.NotifyPropertyChanged("ItemType")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemType) AndAlso Not Value.Equals(m_ItemType) Then
                m_ItemType = Value
                Me.NotifyPropertyChanged("ItemType")
            End If
        End Set

    End Property
    Private m_Custom As String

    Public Property Custom() As String
        Get
            Return m_Custom
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX. The setter does not compare it with
            ' Ref_Custom_ID.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Custom) Then
                m_Custom = Value
                Me.NotifyPropertyChanged("Custom")
            ElseIf Not String.IsNullOrEmpty(m_Custom) And String.IsNullOrEmpty(Value) Then
                m_Custom = Value
                Me.NotifyPropertyChanged("Custom")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Custom) AndAlso Not Value.Equals(m_Custom) Then
                m_Custom = Value
                Me.NotifyPropertyChanged("Custom")
            End If
        End Set

    End Property
    Private m_Unit_Name_TX As String

    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                ' This name is not linked to Ref_Unit_CD here. Setting one leaves the other as it
                ' is.
                m_Unit_Name_TX = Value
                Me.NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Unit_Name_TX = Value
                Me.NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not Value.Equals(m_Unit_Name_TX) Then
                m_Unit_Name_TX = Value
                Me.NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set

    End Property
    Private m_Dept_ID As Decimal?

    Public Property Dept_ID() As Decimal?
        Get
            If m_Dept_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID.
            If Value.HasValue = True And m_Dept_ID.HasValue = False Then
                ' Example: Dept_ID is 10 and Value is 10.00. The setter finds them equal and does
                ' not reach this line, so the field keeps 10 and Dept_ID is not notified.
                m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue = True And Value.HasValue = False Then
                m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf Value.HasValue = True AndAlso m_Dept_ID.HasValue = True AndAlso Not Value.Equals(m_Dept_ID) Then
                m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            End If
        End Set

    End Property
    Private m_Mfg_Type_CD As Decimal?

    Public Property Mfg_Type_CD() As Decimal?
        Get
            If m_Mfg_Type_CD.HasValue = False Then
                Return Nothing
            Else
                Return m_Mfg_Type_CD.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID, even though it is a number.
            If Value.HasValue = True And m_Mfg_Type_CD.HasValue = False Then
                m_Mfg_Type_CD = Value
                Me.NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf m_Mfg_Type_CD.HasValue = True And Value.HasValue = False Then
                m_Mfg_Type_CD = Value
                Me.NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf Value.HasValue = True AndAlso m_Mfg_Type_CD.HasValue = True AndAlso Not Value.Equals(m_Mfg_Type_CD) Then
                m_Mfg_Type_CD = Value
                Me.NotifyPropertyChanged("Mfg_Type_CD")
            End If
        End Set

    End Property
    Private m_UPC_TX As String

    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX. It is kept as text, so leading zeros are
            ' kept and no check digit is tested.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = Value
                Me.NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value) Then
                m_UPC_TX = Value
                Me.NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX) Then
                m_UPC_TX = Value
                Me.NotifyPropertyChanged("UPC_TX")
            End If
        End Set

    End Property
    Private m_Average_Margin_Cost_NR As Decimal?

    Public Property Average_Margin_Cost_NR() As Decimal?
        Get
            If m_Average_Margin_Cost_NR.HasValue = False Then
                Return Nothing
            Else
                Return m_Average_Margin_Cost_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. 2.500 over 2.5 is no change, and the stored
            ' scale is kept.
            If Value.HasValue = True And m_Average_Margin_Cost_NR.HasValue = False Then
                m_Average_Margin_Cost_NR = Value
                Me.NotifyPropertyChanged("Average_Margin_Cost_NR")
            ElseIf m_Average_Margin_Cost_NR.HasValue = True And Value.HasValue = False Then
                m_Average_Margin_Cost_NR = Value
                Me.NotifyPropertyChanged("Average_Margin_Cost_NR")
            ElseIf Value.HasValue = True AndAlso m_Average_Margin_Cost_NR.HasValue = True AndAlso Not Value.Equals(m_Average_Margin_Cost_NR) Then
                m_Average_Margin_Cost_NR = Value
                Me.NotifyPropertyChanged("Average_Margin_Cost_NR")
            End If
        End Set

    End Property
    Private m_Catalog_Margin_Cost_NR As Decimal?

    Public Property Catalog_Margin_Cost_NR() As Decimal?
        Get
            If m_Catalog_Margin_Cost_NR.HasValue = False Then
                Return Nothing
            Else
                Return m_Catalog_Margin_Cost_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID.
            If Value.HasValue = True And m_Catalog_Margin_Cost_NR.HasValue = False Then
                m_Catalog_Margin_Cost_NR = Value
                Me.NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            ElseIf m_Catalog_Margin_Cost_NR.HasValue = True And Value.HasValue = False Then
                m_Catalog_Margin_Cost_NR = Value
                Me.NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            ElseIf Value.HasValue = True AndAlso m_Catalog_Margin_Cost_NR.HasValue = True AndAlso Not Value.Equals(m_Catalog_Margin_Cost_NR) Then
                m_Catalog_Margin_Cost_NR = Value
                Me.NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            End If
        End Set

    End Property
    Private m_Inventory_Qty_NR As Decimal?

    Public Property Inventory_Qty_NR() As Decimal?
        Get
            If m_Inventory_Qty_NR.HasValue = False Then
                Return Nothing
            Else
                Return m_Inventory_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. Negative and fractional quantities are stored as
            ' given.
            If Value.HasValue = True And m_Inventory_Qty_NR.HasValue = False Then
                m_Inventory_Qty_NR = Value
                Me.NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf m_Inventory_Qty_NR.HasValue = True And Value.HasValue = False Then
                m_Inventory_Qty_NR = Value
                Me.NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf Value.HasValue = True AndAlso m_Inventory_Qty_NR.HasValue = True AndAlso Not Value.Equals(m_Inventory_Qty_NR) Then
                m_Inventory_Qty_NR = Value
                Me.NotifyPropertyChanged("Inventory_Qty_NR")
            End If
        End Set

    End Property
    Private m_Last_Price_Change_DT As Date?

    Public Property Last_Price_Change_DT() As Date?
        Get
            If m_Last_Price_Change_DT.HasValue = False Then
                Return Nothing
            Else
                Return m_Last_Price_Change_DT.Value
            End If
        End Get
        Set(ByVal Value As Date?)
            ' Same rules as Creat_DT.
            If Value.HasValue = True And m_Last_Price_Change_DT.HasValue = False Then
                ' Example: the field is empty and a date is passed. It is stored here, but no code
                ' in this file sets Last_Price_Change_DT when PriceStore or NewPrice changes.
                m_Last_Price_Change_DT = Value
                Me.NotifyPropertyChanged("Last_Price_Change_DT")
            ElseIf m_Last_Price_Change_DT.HasValue = True And Value.HasValue = False Then
                m_Last_Price_Change_DT = Value
                Me.NotifyPropertyChanged("Last_Price_Change_DT")
            ElseIf Value.HasValue = True AndAlso m_Last_Price_Change_DT.HasValue = True AndAlso Not Value.Equals(m_Last_Price_Change_DT) Then
                m_Last_Price_Change_DT = Value
                Me.NotifyPropertyChanged("Last_Price_Change_DT")
            End If
        End Set

    End Property
    ''' <summary>
    ''' Holds the Decimal? with the scale it was first stored with. Later writes that are
    ''' numerically equal leave that scale in place.
    ''' </summary>
    Private m_PriceStore As Decimal?

    Public Property PriceStore() As Decimal?
        Get
            If m_PriceStore.HasValue = False Then
                Return Nothing
            Else
                Return m_PriceStore.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. 3.99 and 3.990 count as the same price.
            If Value.HasValue = True And m_PriceStore.HasValue = False Then
                ' Example: PriceStore is empty and Value is 3.99. The first branch stores it, and
                ' OriginalPriceStore stays empty until AcceptChanges.
                m_PriceStore = Value
                Me.NotifyPropertyChanged("PriceStore")
            ElseIf m_PriceStore.HasValue = True And Value.HasValue = False Then
                m_PriceStore = Value
                Me.NotifyPropertyChanged("PriceStore")
            ElseIf Value.HasValue = True AndAlso m_PriceStore.HasValue = True AndAlso Not Value.Equals(m_PriceStore) Then
                m_PriceStore = Value
                Me.NotifyPropertyChanged("PriceStore")
            End If
        End Set

    End Property
    Private m_Start_Time_DT As Date?

    Public Property Start_Time_DT() As Date?
        Get
            If m_Start_Time_DT.HasValue = False Then
                Return Nothing
            Else
                Return m_Start_Time_DT.Value
            End If
        End Get
        Set(ByVal Value As Date?)
            ' Same rules as Creat_DT. The setter does not compare it with Cost_Start_Time_DT.
            If Value.HasValue = True And m_Start_Time_DT.HasValue = False Then
                m_Start_Time_DT = Value
                Me.NotifyPropertyChanged("Start_Time_DT")
            ElseIf m_Start_Time_DT.HasValue = True And Value.HasValue = False Then
                m_Start_Time_DT = Value
                Me.NotifyPropertyChanged("Start_Time_DT")
            ElseIf Value.HasValue = True AndAlso m_Start_Time_DT.HasValue = True AndAlso Not Value.Equals(m_Start_Time_DT) Then
                m_Start_Time_DT = Value
                Me.NotifyPropertyChanged("Start_Time_DT")
            End If
        End Set

    End Property
    Private m_Cost_Start_Time_DT As Date?

    Public Property Cost_Start_Time_DT() As Date?
        Get
            If m_Cost_Start_Time_DT.HasValue = False Then
                Return Nothing
            Else
                Return m_Cost_Start_Time_DT.Value
            End If
        End Get
        Set(ByVal Value As Date?)
            ' Same rules as Creat_DT.
            If Value.HasValue = True And m_Cost_Start_Time_DT.HasValue = False Then
                m_Cost_Start_Time_DT = Value
                Me.NotifyPropertyChanged("Cost_Start_Time_DT")
            ElseIf m_Cost_Start_Time_DT.HasValue = True And Value.HasValue = False Then
                m_Cost_Start_Time_DT = Value
                Me.NotifyPropertyChanged("Cost_Start_Time_DT")
            ElseIf Value.HasValue = True AndAlso m_Cost_Start_Time_DT.HasValue = True AndAlso Not Value.Equals(m_Cost_Start_Time_DT) Then
                m_Cost_Start_Time_DT = Value
                Me.NotifyPropertyChanged("Cost_Start_Time_DT")
            End If
        End Set

    End Property
    Private m_Min_Max_ID As Decimal?

    Public Property Min_Max_ID() As Decimal?
        Get
            If m_Min_Max_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Min_Max_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID.
            If Value.HasValue = True And m_Min_Max_ID.HasValue = False Then
                m_Min_Max_ID = Value
                Me.NotifyPropertyChanged("Min_Max_ID")
            ElseIf m_Min_Max_ID.HasValue = True And Value.HasValue = False Then
                m_Min_Max_ID = Value
                Me.NotifyPropertyChanged("Min_Max_ID")
            ElseIf Value.HasValue = True AndAlso m_Min_Max_ID.HasValue = True AndAlso Not Value.Equals(m_Min_Max_ID) Then
                m_Min_Max_ID = Value
                Me.NotifyPropertyChanged("Min_Max_ID")
            End If
        End Set

    End Property
    Private m_Warehouse_ID As Decimal?

    Public Property Warehouse_ID() As Decimal?
        Get
            If m_Warehouse_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Warehouse_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID.
            If Value.HasValue = True And m_Warehouse_ID.HasValue = False Then
                m_Warehouse_ID = Value
                Me.NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID.HasValue = True And Value.HasValue = False Then
                m_Warehouse_ID = Value
                Me.NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value.HasValue = True AndAlso m_Warehouse_ID.HasValue = True AndAlso Not Value.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = Value
                Me.NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set

    End Property
    Private m_Order_Min_Qty_NR As Decimal?

    Public Property Order_Min_Qty_NR() As Decimal?
        Get
            If m_Order_Min_Qty_NR.HasValue = False Then
                Return Nothing
            Else
                Return m_Order_Min_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. The setter does not compare it with
            ' Order_Max_Qty_NR, so the minimum may be set above the maximum.
            If Value.HasValue = True And m_Order_Min_Qty_NR.HasValue = False Then
                m_Order_Min_Qty_NR = Value
                Me.NotifyPropertyChanged("Order_Min_Qty_NR")
            ElseIf m_Order_Min_Qty_NR.HasValue = True And Value.HasValue = False Then
                m_Order_Min_Qty_NR = Value
                Me.NotifyPropertyChanged("Order_Min_Qty_NR")
            ElseIf Value.HasValue = True AndAlso m_Order_Min_Qty_NR.HasValue = True AndAlso Not Value.Equals(m_Order_Min_Qty_NR) Then
                m_Order_Min_Qty_NR = Value
                Me.NotifyPropertyChanged("Order_Min_Qty_NR")
            End If
        End Set

    End Property
    Private m_Order_Max_Qty_NR As Decimal?

    Public Property Order_Max_Qty_NR() As Decimal?
        Get
            If m_Order_Max_Qty_NR.HasValue = False Then
                Return Nothing
            Else
                Return m_Order_Max_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. The setter does not compare it with
            ' Order_Min_Qty_NR.
            If Value.HasValue = True And m_Order_Max_Qty_NR.HasValue = False Then
                m_Order_Max_Qty_NR = Value
                Me.NotifyPropertyChanged("Order_Max_Qty_NR")
            ElseIf m_Order_Max_Qty_NR.HasValue = True And Value.HasValue = False Then
                m_Order_Max_Qty_NR = Value
                Me.NotifyPropertyChanged("Order_Max_Qty_NR")
            ElseIf Value.HasValue = True AndAlso m_Order_Max_Qty_NR.HasValue = True AndAlso Not Value.Equals(m_Order_Max_Qty_NR) Then
                m_Order_Max_Qty_NR = Value
                Me.NotifyPropertyChanged("Order_Max_Qty_NR")
            End If
        End Set

    End Property
    Private m_Primary_Item_Location_ID As Decimal?

    Public Property Primary_Item_Location_ID() As Decimal?
        Get
            If m_Primary_Item_Location_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Primary_Item_Location_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. The setter does not compare it with
            ' Primary_Item_Location_Name_Tx.
            If Value.HasValue = True And m_Primary_Item_Location_ID.HasValue = False Then
                m_Primary_Item_Location_ID = Value
                Me.NotifyPropertyChanged("Primary_Item_Location_ID")
            ElseIf m_Primary_Item_Location_ID.HasValue = True And Value.HasValue = False Then
                m_Primary_Item_Location_ID = Value
                Me.NotifyPropertyChanged("Primary_Item_Location_ID")
            ElseIf Value.HasValue = True AndAlso m_Primary_Item_Location_ID.HasValue = True AndAlso Not Value.Equals(m_Primary_Item_Location_ID) Then
                m_Primary_Item_Location_ID = Value
                Me.NotifyPropertyChanged("Primary_Item_Location_ID")
            End If
        End Set

    End Property
    Private m_Primary_Item_Location_Name_Tx As String

    Public Property Primary_Item_Location_Name_Tx() As String
        Get
            Return m_Primary_Item_Location_Name_Tx
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX. Changing the location ID does not change
            ' this name.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Primary_Item_Location_Name_Tx) Then
                m_Primary_Item_Location_Name_Tx = Value
                Me.NotifyPropertyChanged("Primary_Item_Location_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Primary_Item_Location_Name_Tx) And String.IsNullOrEmpty(Value) Then
                m_Primary_Item_Location_Name_Tx = Value
                Me.NotifyPropertyChanged("Primary_Item_Location_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Primary_Item_Location_Name_Tx) AndAlso Not Value.Equals(m_Primary_Item_Location_Name_Tx) Then
                m_Primary_Item_Location_Name_Tx = Value
                Me.NotifyPropertyChanged("Primary_Item_Location_Name_Tx")
            End If
        End Set

    End Property
    Private m_Secondary_Item_Location_ID As Decimal?

    Public Property Secondary_Item_Location_ID() As Decimal?
        Get
            If m_Secondary_Item_Location_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Secondary_Item_Location_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. Nothing stops it from equalling the primary
            ' location.
            If Value.HasValue = True And m_Secondary_Item_Location_ID.HasValue = False Then
                m_Secondary_Item_Location_ID = Value
                Me.NotifyPropertyChanged("Secondary_Item_Location_ID")
            ElseIf m_Secondary_Item_Location_ID.HasValue = True And Value.HasValue = False Then
                m_Secondary_Item_Location_ID = Value
                Me.NotifyPropertyChanged("Secondary_Item_Location_ID")
            ElseIf Value.HasValue = True AndAlso m_Secondary_Item_Location_ID.HasValue = True AndAlso Not Value.Equals(m_Secondary_Item_Location_ID) Then
                m_Secondary_Item_Location_ID = Value
                Me.NotifyPropertyChanged("Secondary_Item_Location_ID")
            End If
        End Set

    End Property
    Private m_Secondary_Item_Location_Name_Tx As String

    Public Property Secondary_Item_Location_Name_Tx() As String
        Get
            Return m_Secondary_Item_Location_Name_Tx
        End Get
        Set(ByVal Value As String)
            ' Same empty and ordinal rules as Name_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Secondary_Item_Location_Name_Tx) Then
                m_Secondary_Item_Location_Name_Tx = Value
                Me.NotifyPropertyChanged("Secondary_Item_Location_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Secondary_Item_Location_Name_Tx) And String.IsNullOrEmpty(Value) Then
                m_Secondary_Item_Location_Name_Tx = Value
                Me.NotifyPropertyChanged("Secondary_Item_Location_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Secondary_Item_Location_Name_Tx) AndAlso Not Value.Equals(m_Secondary_Item_Location_Name_Tx) Then
                m_Secondary_Item_Location_Name_Tx = Value
                Me.NotifyPropertyChanged("Secondary_Item_Location_Name_Tx")
            End If
        End Set

    End Property
    ''' <summary>
    ''' The scale stored here is the scale GetDto later reads through the getter.
    ''' </summary>
    Private m_NewPrice As Decimal?

    Public Property NewPrice() As Decimal?
        Get
            If m_NewPrice.HasValue = False Then
                Return Nothing
            Else
                Return m_NewPrice.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. With 4.50 stored, setting 4.5 raises nothing,
            ' and the field keeps 4.50.
            If Value.HasValue = True And m_NewPrice.HasValue = False Then
                ' Example: NewPrice is empty and Value is 4.50. The field takes 4.50, and nothing
                ' changes PriceStore or NewBasePrice in response.
                m_NewPrice = Value
                Me.NotifyPropertyChanged("NewPrice")
            ElseIf m_NewPrice.HasValue = True And Value.HasValue = False Then
                m_NewPrice = Value
                Me.NotifyPropertyChanged("NewPrice")
            ElseIf Value.HasValue = True AndAlso m_NewPrice.HasValue = True AndAlso Not Value.Equals(m_NewPrice) Then
                m_NewPrice = Value
                Me.NotifyPropertyChanged("NewPrice")
            End If
        End Set

    End Property
    Private m_NewBasePrice As Decimal?

    Public Property NewBasePrice() As Decimal?
        Get
            If m_NewBasePrice.HasValue = False Then
                Return Nothing
            Else
                Return m_NewBasePrice.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. It is set independently of NewPrice.
            If Value.HasValue = True And m_NewBasePrice.HasValue = False Then
                m_NewBasePrice = Value
                Me.NotifyPropertyChanged("NewBasePrice")
            ElseIf m_NewBasePrice.HasValue = True And Value.HasValue = False Then
                m_NewBasePrice = Value
                Me.NotifyPropertyChanged("NewBasePrice")
            ElseIf Value.HasValue = True AndAlso m_NewBasePrice.HasValue = True AndAlso Not Value.Equals(m_NewBasePrice) Then
                m_NewBasePrice = Value
                Me.NotifyPropertyChanged("NewBasePrice")
            End If
        End Set

    End Property
    Private m_NewCost As Decimal?

    Public Property NewCost() As Decimal?
        Get
            If m_NewCost.HasValue = False Then
                Return Nothing
            Else
                Return m_NewCost.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. The setter does not compare it with the prices.
            If Value.HasValue = True And m_NewCost.HasValue = False Then
                m_NewCost = Value
                Me.NotifyPropertyChanged("NewCost")
            ElseIf m_NewCost.HasValue = True And Value.HasValue = False Then
                m_NewCost = Value
                Me.NotifyPropertyChanged("NewCost")
            ElseIf Value.HasValue = True AndAlso m_NewCost.HasValue = True AndAlso Not Value.Equals(m_NewCost) Then
                m_NewCost = Value
                Me.NotifyPropertyChanged("NewCost")
            End If
        End Set

    End Property
    Private m_Parent_Item_ID As Decimal?

    Public Property Parent_Item_ID() As Decimal?
        Get
            If m_Parent_Item_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Parent_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same three change cases as Item_ID. Nothing stops it from equalling Item_ID.
            If Value.HasValue = True And m_Parent_Item_ID.HasValue = False Then
                m_Parent_Item_ID = Value
                Me.NotifyPropertyChanged("Parent_Item_ID")
            ElseIf m_Parent_Item_ID.HasValue = True And Value.HasValue = False Then
                m_Parent_Item_ID = Value
                Me.NotifyPropertyChanged("Parent_Item_ID")
            ElseIf Value.HasValue = True AndAlso m_Parent_Item_ID.HasValue = True AndAlso Not Value.Equals(m_Parent_Item_ID) Then
                m_Parent_Item_ID = Value
                Me.NotifyPropertyChanged("Parent_Item_ID")
            End If
        End Set

    End Property
#End Region

#Region "Public Original Properties"
    ''' <summary>
    ''' The Original values are the baseline from the last AcceptChanges, and in this file only
    ''' AcceptChanges writes them. Comparing a current property with its Original counterpart shows
    ''' what changed since then. These getters return the fields directly, which gives the same
    ''' result as the branching getters above.
    ''' </summary>
    Private m_OrgItem_ID As Decimal?

    ''' <summary>
    ''' Before the first AcceptChanges this returns an empty Decimal?. On an object that was never
    ''' accepted, comparing Item_ID with OriginalItem_ID finds a difference wherever Item_ID has a
    ''' value.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Private m_OrgName_TX As String

    Public ReadOnly Property OriginalName_TX() As String
        Get
            ' Example: Name_TX "abc" is accepted, then set to "". OriginalName_TX still returns
            ' "abc" while Name_TX returns "".
            Return m_OrgName_TX
        End Get
    End Property
    Private m_OrgDesc_TX As String

    Public ReadOnly Property OriginalDesc_TX() As String
        Get
            Return m_OrgDesc_TX
        End Get
    End Property
    Private m_OrgStyle_TX As String

    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property
    Private m_OrgSize_TX As String

    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property
    Private m_OrgColor_ID As Decimal?

    Public ReadOnly Property OriginalColor_ID() As Decimal?
        Get
            Return m_OrgColor_ID
        End Get
    End Property
    Private m_OrgMfg_ID As Decimal?

    Public ReadOnly Property OriginalMfg_ID() As Decimal?
        Get
            Return m_OrgMfg_ID
        End Get
    End Property
    Private m_OrgRef_Item_CD As String

    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property
    Private m_OrgImage_Url_TX As String

    Public ReadOnly Property OriginalImage_Url_TX() As String
        Get
            Return m_OrgImage_Url_TX
        End Get
    End Property
    Private m_OrgTax_YN As String

    Public ReadOnly Property OriginalTax_YN() As String
        Get
            ' Example: after an edit, OriginalTax_YN is "N" and Tax_YN is "Y". CancelEdit during
            ' an open edit puts Tax_YN back, but this getter returns "N" either way.
            Return m_OrgTax_YN
        End Get
    End Property
    Private m_OrgFract_YN As String

    Public ReadOnly Property OriginalFract_YN() As String
        Get
            Return m_OrgFract_YN
        End Get
    End Property
    Private m_OrgPrompt_For_Price_YN As String

    Public ReadOnly Property OriginalPrompt_For_Price_YN() As String
        Get
            Return m_OrgPrompt_For_Price_YN
        End Get
    End Property
    Private m_OrgPOS_Discountable_YN As String

    Public ReadOnly Property OriginalPOS_Discountable_YN() As String
        Get
            Return m_OrgPOS_Discountable_YN
        End Get
    End Property
    Private m_OrgVariable_Weight_YN As String

    Public ReadOnly Property OriginalVariable_Weight_YN() As String
        Get
            Return m_OrgVariable_Weight_YN
        End Get
    End Property
    Private m_OrgFood_Stamps_YN As String

    Public ReadOnly Property OriginalFood_Stamps_YN() As String
        Get
            Return m_OrgFood_Stamps_YN
        End Get
    End Property
    Private m_OrgRain_Check_YN As String

    Public ReadOnly Property OriginalRain_Check_YN() As String
        Get
            Return m_OrgRain_Check_YN
        End Get
    End Property
    Private m_OrgCreat_BY As String

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Private m_OrgCreat_DT As Date?

    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Private m_OrgMod_BY As String

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Private m_OrgMod_DT As Date?

    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Private m_OrgActiv_YN As String

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Private m_OrgDeposit_Item_ID As Decimal?

    Public ReadOnly Property OriginalDeposit_Item_ID() As Decimal?
        Get
            Return m_OrgDeposit_Item_ID
        End Get
    End Property
    Private m_OrgTax1_ID As Decimal?

    Public ReadOnly Property OriginalTax1_ID() As Decimal?
        Get
            Return m_OrgTax1_ID
        End Get
    End Property
    Private m_OrgTax2_ID As Decimal?

    Public ReadOnly Property OriginalTax2_ID() As Decimal?
        Get
            Return m_OrgTax2_ID
        End Get
    End Property
    Private m_OrgTax3_ID As Decimal?

    Public ReadOnly Property OriginalTax3_ID() As Decimal?
        Get
            Return m_OrgTax3_ID
        End Get
    End Property
    Private m_OrgTax4_ID As Decimal?

    Public ReadOnly Property OriginalTax4_ID() As Decimal?
        Get
            Return m_OrgTax4_ID
        End Get
    End Property
    Private m_OrgTax5_ID As Decimal?

    Public ReadOnly Property OriginalTax5_ID() As Decimal?
        Get
            Return m_OrgTax5_ID
        End Get
    End Property
    Private m_OrgTax6_ID As Decimal?

    Public ReadOnly Property OriginalTax6_ID() As Decimal?
        Get
            Return m_OrgTax6_ID
        End Get
    End Property
    Private m_OrgCategory_ID As Decimal?

    Public ReadOnly Property OriginalCategory_ID() As Decimal?
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Private m_OrgSub_Category_ID As Decimal?

    Public ReadOnly Property OriginalSub_Category_ID() As Decimal?
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property
    Private m_OrgDiscontinued_YN As String

    Public ReadOnly Property OriginalDiscontinued_YN() As String
        Get
            Return m_OrgDiscontinued_YN
        End Get
    End Property
    Private m_OrgTransmitToScale_YN As String

    Public ReadOnly Property OriginalTransmitToScale_YN() As String
        Get
            Return m_OrgTransmitToScale_YN
        End Get
    End Property
    Private m_OrgCalculateQtyFromPrice_YN As String

    Public ReadOnly Property OriginalCalculateQtyFromPrice_YN() As String
        Get
            Return m_OrgCalculateQtyFromPrice_YN
        End Get
    End Property
    Private m_OrgSendSpecialPrices_YN As String

    Public ReadOnly Property OriginalSendSpecialPrices_YN() As String
        Get
            Return m_OrgSendSpecialPrices_YN
        End Get
    End Property
    Private m_OrgPLU_TX As String

    Public ReadOnly Property OriginalPLU_TX() As String
        Get
            Return m_OrgPLU_TX
        End Get
    End Property
    Private m_OrgOverride_Desc_YN As String

    Public ReadOnly Property OriginalOverride_Desc_YN() As String
        Get
            Return m_OrgOverride_Desc_YN
        End Get
    End Property
    Private m_OrgScale_Desc_TX As String

    Public ReadOnly Property OriginalScale_Desc_TX() As String
        Get
            Return m_OrgScale_Desc_TX
        End Get
    End Property
    Private m_OrgWrapped_Tare_Wght_NR As Decimal?

    Public ReadOnly Property OriginalWrapped_Tare_Wght_NR() As Decimal?
        Get
            Return m_OrgWrapped_Tare_Wght_NR
        End Get
    End Property
    Private m_OrgUnwrapped_Tare_Wght_NR As Decimal?

    Public ReadOnly Property OriginalUnwrapped_Tare_Wght_NR() As Decimal?
        Get
            Return m_OrgUnwrapped_Tare_Wght_NR
        End Get
    End Property
    Private m_OrgIngredients_TX As String

    Public ReadOnly Property OriginalIngredients_TX() As String
        Get
            Return m_OrgIngredients_TX
        End Get
    End Property
    Private m_OrgIngredients_ID As Decimal?

    Public ReadOnly Property OriginalIngredients_ID() As Decimal?
        Get
            Return m_OrgIngredients_ID
        End Get
    End Property
    Private m_OrgShelf_Life_TX As String

    Public ReadOnly Property OriginalShelf_Life_TX() As String
        Get
            Return m_OrgShelf_Life_TX
        End Get
    End Property
    Private m_OrgRef_Custom_ID As Decimal?

    Public ReadOnly Property OriginalRef_Custom_ID() As Decimal?
        Get
            Return m_OrgRef_Custom_ID
        End Get
    End Property
    Private m_OrgRef_Unit_CD As Decimal?

    Public ReadOnly Property OriginalRef_Unit_CD() As Decimal?
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property
    Private m_OrgDept_Num_ID As Decimal?

    Public ReadOnly Property OriginalDept_Num_ID() As Decimal?
        Get
            Return m_OrgDept_Num_ID
        End Get
    End Property
    Private m_OrgProduct_Life_TX As String

    Public ReadOnly Property OriginalProduct_Life_TX() As String
        Get
            Return m_OrgProduct_Life_TX
        End Get
    End Property
    Private m_OrgTarget_Margin_NR As Decimal?

    Public ReadOnly Property OriginalTarget_Margin_NR() As Decimal?
        Get
            Return m_OrgTarget_Margin_NR
        End Get
    End Property
    Private m_OrgUpdate_Base_Case_Costs_YN As String

    Public ReadOnly Property OriginalUpdate_Base_Case_Costs_YN() As String
        Get
            Return m_OrgUpdate_Base_Case_Costs_YN
        End Get
    End Property
    Private m_OrgAuto_Update_Cost_YN As String

    Public ReadOnly Property OriginalAuto_Update_Cost_YN() As String
        Get
            Return m_OrgAuto_Update_Cost_YN
        End Get
    End Property
    Private m_OrgColor As String

    Public ReadOnly Property OriginalColor() As String
        Get
            Return m_OrgColor
        End Get
    End Property
    Private m_OrgItemType As String

    Public ReadOnly Property OriginalItemType() As String
        Get
            Return m_OrgItemType
        End Get
    End Property
    Private m_OrgCustom As String

    Public ReadOnly Property OriginalCustom() As String
        Get
            Return m_OrgCustom
        End Get
    End Property
    Private m_OrgUnit_Name_TX As String

    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property
    Private m_OrgDept_ID As Decimal?

    Public ReadOnly Property OriginalDept_ID() As Decimal?
        Get
            Return m_OrgDept_ID
        End Get
    End Property
    Private m_OrgMfg_Type_CD As Decimal?

    Public ReadOnly Property OriginalMfg_Type_CD() As Decimal?
        Get
            Return m_OrgMfg_Type_CD
        End Get
    End Property
    Private m_OrgUPC_TX As String

    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property
    Private m_OrgAverage_Margin_Cost_NR As Decimal?

    Public ReadOnly Property OriginalAverage_Margin_Cost_NR() As Decimal?
        Get
            Return m_OrgAverage_Margin_Cost_NR
        End Get
    End Property
    Private m_OrgCatalog_Margin_Cost_NR As Decimal?

    Public ReadOnly Property OriginalCatalog_Margin_Cost_NR() As Decimal?
        Get
            Return m_OrgCatalog_Margin_Cost_NR
        End Get
    End Property
    Private m_OrgInventory_Qty_NR As Decimal?

    Public ReadOnly Property OriginalInventory_Qty_NR() As Decimal?
        Get
            Return m_OrgInventory_Qty_NR
        End Get
    End Property
    Private m_OrgLast_Price_Change_DT As Date?

    Public ReadOnly Property OriginalLast_Price_Change_DT() As Date?
        Get
            Return m_OrgLast_Price_Change_DT
        End Get
    End Property
    Private m_OrgPriceStore As Decimal?

    Public ReadOnly Property OriginalPriceStore() As Decimal?
        Get
            ' Example: PriceStore 3.99 is accepted, then set to 4.49. This returns 3.99 until the
            ' next AcceptChanges, and LoadDataFromDto with Accept False leaves it at 3.99 too.
            Return m_OrgPriceStore
        End Get
    End Property
    Private m_OrgStart_Time_DT As Date?

    Public ReadOnly Property OriginalStart_Time_DT() As Date?
        Get
            Return m_OrgStart_Time_DT
        End Get
    End Property
    Private m_OrgCost_Start_Time_DT As Date?

    Public ReadOnly Property OriginalCost_Start_Time_DT() As Date?
        Get
            Return m_OrgCost_Start_Time_DT
        End Get
    End Property
    Private m_OrgMin_Max_ID As Decimal?

    Public ReadOnly Property OriginalMin_Max_ID() As Decimal?
        Get
            Return m_OrgMin_Max_ID
        End Get
    End Property
    Private m_OrgWarehouse_ID As Decimal?

    Public ReadOnly Property OriginalWarehouse_ID() As Decimal?
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Private m_OrgOrder_Min_Qty_NR As Decimal?

    Public ReadOnly Property OriginalOrder_Min_Qty_NR() As Decimal?
        Get
            Return m_OrgOrder_Min_Qty_NR
        End Get
    End Property
    Private m_OrgOrder_Max_Qty_NR As Decimal?

    Public ReadOnly Property OriginalOrder_Max_Qty_NR() As Decimal?
        Get
            Return m_OrgOrder_Max_Qty_NR
        End Get
    End Property
    Private m_OrgPrimary_Item_Location_ID As Decimal?

    Public ReadOnly Property OriginalPrimary_Item_Location_ID() As Decimal?
        Get
            Return m_OrgPrimary_Item_Location_ID
        End Get
    End Property
    Private m_OrgPrimary_Item_Location_Name_Tx As String

    Public ReadOnly Property OriginalPrimary_Item_Location_Name_Tx() As String
        Get
            Return m_OrgPrimary_Item_Location_Name_Tx
        End Get
    End Property
    Private m_OrgSecondary_Item_Location_ID As Decimal?

    Public ReadOnly Property OriginalSecondary_Item_Location_ID() As Decimal?
        Get
            Return m_OrgSecondary_Item_Location_ID
        End Get
    End Property
    Private m_OrgSecondary_Item_Location_Name_Tx As String

    Public ReadOnly Property OriginalSecondary_Item_Location_Name_Tx() As String
        Get
            Return m_OrgSecondary_Item_Location_Name_Tx
        End Get
    End Property
    Private m_OrgNewPrice As Decimal?

    Public ReadOnly Property OriginalNewPrice() As Decimal?
        Get
            ' OriginalNewPrice keeps the value from the last AcceptChanges while an edit changes
            ' NewPrice, and CancelEdit leaves it alone.
            Return m_OrgNewPrice
        End Get
    End Property
    Private m_OrgNewBasePrice As Decimal?

    Public ReadOnly Property OriginalNewBasePrice() As Decimal?
        Get
            Return m_OrgNewBasePrice
        End Get
    End Property
    Private m_OrgNewCost As Decimal?

    Public ReadOnly Property OriginalNewCost() As Decimal?
        Get
            Return m_OrgNewCost
        End Get
    End Property
    Private m_OrgParent_Item_ID As Decimal?

    Public ReadOnly Property OriginalParent_Item_ID() As Decimal?
        Get
            ' No Original property has a setter, so in this file AcceptChanges is the way to move
            ' the baseline.
            Return m_OrgParent_Item_ID
        End Get
    End Property
#End Region

    ''' <summary>
    ''' This returns Nothing for every instance, so PkId cannot tell two CostChange2 objects apart.
    ''' DtoGUID is the per-instance identifier this file sets.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

#Region " Dto Code "

    ''' <summary>
    ''' Accepts by default, so the loaded values become the Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoCostChange2)
        ' Passing True means every call through this overload replaces the Original baseline with
        ' the loaded values. Use the two-argument form with False to keep the baseline.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Loads a dto into this object, optionally accepting the values as the new baseline, and then
    ''' loads child dtos.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoCostChange2, Accept As Boolean)

        ' dto must not be Nothing. The first read of it would throw after StartDataLoad has run,
        ' and EndDataLoad would then not be reached. All property writes stay between these two
        ' calls.
        Me.StartDataLoad()
        ' m_Dto takes the reference before any member of dto is read, so it already names this dto
        ' even if a later line throws.
        m_Dto = dto

        ' Taking the dto's GUID keeps the same identifier when this object is later turned back
        ' into a dto.
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted comes from the dto, but its IsInserted and HasChanges flags are not read here.
        Me.IsDeleted = dto.IsDeleted
        ' Every field goes through its setter, so the change rules apply. A dto field that equals
        ' the current value leaves it untouched and silent. A "" in the dto over a Nothing field
        ' leaves Nothing, so a later GetDto sends Nothing back where "" arrived. Only fields that
        ' really differ raise NotifyPropertyChanged.
        Me.Item_ID = dto.Item_ID
        ' Example: Name_TX is "abc" and dto.Name_TX is "abc". The setter finds them equal, so no
        ' Name_TX notification is raised during this load.
        Me.Name_TX = dto.Name_TX
        Me.Desc_TX = dto.Desc_TX
        Me.Style_TX = dto.Style_TX
        Me.Size_TX = dto.Size_TX
        Me.Color_ID = dto.Color_ID
        Me.Mfg_ID = dto.Mfg_ID
        Me.Ref_Item_CD = dto.Ref_Item_CD
        Me.Image_Url_TX = dto.Image_Url_TX
        ' Example: Tax_YN is "Y" and dto.Tax_YN is "y". The ordinal comparison differs, so the
        ' lowercase letter is stored and notified.
        Me.Tax_YN = dto.Tax_YN
        Me.Fract_YN = dto.Fract_YN
        Me.Prompt_For_Price_YN = dto.Prompt_For_Price_YN
        Me.POS_Discountable_YN = dto.POS_Discountable_YN
        Me.Variable_Weight_YN = dto.Variable_Weight_YN
        Me.Food_Stamps_YN = dto.Food_Stamps_YN
        Me.Rain_Check_YN = dto.Rain_Check_YN
        Me.Creat_BY = dto.Creat_BY
        ' A dto date with the same ticks as the stored one but another Kind is ignored by the
        ' setter, so the object keeps its own Kind after the load.
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        ' Example: Activ_YN is "Y" and dto.Activ_YN is "". The second setter branch stores "" and
        ' notifies.
        Me.Activ_YN = dto.Activ_YN
        Me.Deposit_Item_ID = dto.Deposit_Item_ID
        ' Tax slots are loaded one by one, and an empty dto slot over a filled one empties it.
        Me.Tax1_ID = dto.Tax1_ID
        Me.Tax2_ID = dto.Tax2_ID
        Me.Tax3_ID = dto.Tax3_ID
        Me.Tax4_ID = dto.Tax4_ID
        Me.Tax5_ID = dto.Tax5_ID
        Me.Tax6_ID = dto.Tax6_ID
        Me.Category_ID = dto.Category_ID
        Me.Sub_Category_ID = dto.Sub_Category_ID
        Me.Discontinued_YN = dto.Discontinued_YN
        Me.TransmitToScale_YN = dto.TransmitToScale_YN
        Me.CalculateQtyFromPrice_YN = dto.CalculateQtyFromPrice_YN
        Me.SendSpecialPrices_YN = dto.SendSpecialPrices_YN
        Me.PLU_TX = dto.PLU_TX
        Me.Override_Desc_YN = dto.Override_Desc_YN
        Me.Scale_Desc_TX = dto.Scale_Desc_TX
        ' Example: the field holds 0.10 and the dto carries 0.1. They are equal, so 0.10 stays and
        ' a later GetDto reads 0.10.
        Me.Wrapped_Tare_Wght_NR = dto.Wrapped_Tare_Wght_NR
        Me.Unwrapped_Tare_Wght_NR = dto.Unwrapped_Tare_Wght_NR
        Me.Ingredients_TX = dto.Ingredients_TX
        Me.Ingredients_ID = dto.Ingredients_ID
        Me.Shelf_Life_TX = dto.Shelf_Life_TX
        Me.Ref_Custom_ID = dto.Ref_Custom_ID
        Me.Ref_Unit_CD = dto.Ref_Unit_CD
        Me.Dept_Num_ID = dto.Dept_Num_ID
        Me.Product_Life_TX = dto.Product_Life_TX
        Me.Target_Margin_NR = dto.Target_Margin_NR
        Me.Update_Base_Case_Costs_YN = dto.Update_Base_Case_Costs_YN
        Me.Auto_Update_Cost_YN = dto.Auto_Update_Cost_YN
        Me.Color = dto.Color
        Me.ItemType = dto.ItemType
        Me.Custom = dto.Custom
        Me.Unit_Name_TX = dto.Unit_Name_TX
        Me.Dept_ID = dto.Dept_ID
        Me.Mfg_Type_CD = dto.Mfg_Type_CD
        ' dto.UPC_TX is taken as text. "012345" over "12345" is a difference, so it is stored.
        Me.UPC_TX = dto.UPC_TX
        Me.Average_Margin_Cost_NR = dto.Average_Margin_Cost_NR
        Me.Catalog_Margin_Cost_NR = dto.Catalog_Margin_Cost_NR
        Me.Inventory_Qty_NR = dto.Inventory_Qty_NR
        Me.Last_Price_Change_DT = dto.Last_Price_Change_DT
        ' Example: PriceStore is 3.99 and dto.PriceStore is empty. The second setter branch
        ' empties the field, so a missing price in the dto clears the stored one.
        Me.PriceStore = dto.PriceStore
        Me.Start_Time_DT = dto.Start_Time_DT
        Me.Cost_Start_Time_DT = dto.Cost_Start_Time_DT
        Me.Min_Max_ID = dto.Min_Max_ID
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Order_Min_Qty_NR = dto.Order_Min_Qty_NR
        Me.Order_Max_Qty_NR = dto.Order_Max_Qty_NR
        Me.Primary_Item_Location_ID = dto.Primary_Item_Location_ID
        Me.Primary_Item_Location_Name_Tx = dto.Primary_Item_Location_Name_Tx
        Me.Secondary_Item_Location_ID = dto.Secondary_Item_Location_ID
        Me.Secondary_Item_Location_Name_Tx = dto.Secondary_Item_Location_Name_Tx
        ' NewPrice, NewBasePrice and NewCost load through their own setters, and none reads
        ' another, so their order does not change the result.
        Me.NewPrice = dto.NewPrice
        Me.NewBasePrice = dto.NewBasePrice
        Me.NewCost = dto.NewCost
        Me.Parent_Item_ID = dto.Parent_Item_ID
        Me.EndDataLoad()

        ' This runs after EndDataLoad, so the baseline includes every loaded value. With Accept
        ' False the previous Original values stay, and the loaded values differ from them wherever
        ' the dto brought something new. The Old snapshot is not touched either way. If an edit is
        ' open, CancelEdit will undo this load.
        If Accept Then Me.AcceptChanges()

        ' This runs whether or not Accept is True, and only after the baseline has been settled.
        Me.LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on every call. A dto returned by an earlier call does not see later edits.
    ''' </summary>
    Public Function GetDto() As dtoCostChange2

        ' m_Dto points at the new dto before any field is filled, so GetChildDtos below works with
        ' this dto.
        m_Dto = New dtoCostChange2

        ' The new dto carries this object's GUID, so passing it back to LoadDataFromDto leaves
        ' DtoGUID unchanged.
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is copied apart from the IsInserted and HasChanges branch below. A deleted
        ' object that is also inserted therefore goes out with both IsDeleted and IsInserted set.
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence. An inserted object with edits is sent with IsInserted only,
        ' and HasChanges is written only for a changed object that is not inserted. Neither flag
        ' is set to False here, so each keeps whatever the new dto starts with.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, so an empty nullable stays Nothing and strings pass
        ' through unchanged. Only current values go out; the Original and Old values have no place
        ' in the dto.
        m_Dto.Item_ID = Me.Item_ID
        ' Name_TX goes out exactly as stored, whether "" or Nothing, and the receiving side sees
        ' whichever one the field holds.
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Desc_TX = Me.Desc_TX
        m_Dto.Style_TX = Me.Style_TX
        m_Dto.Size_TX = Me.Size_TX
        m_Dto.Color_ID = Me.Color_ID
        m_Dto.Mfg_ID = Me.Mfg_ID
        m_Dto.Ref_Item_CD = Me.Ref_Item_CD
        m_Dto.Image_Url_TX = Me.Image_Url_TX
        ' Flags go out as stored text. No mapping to Boolean or to fixed letters happens here.
        m_Dto.Tax_YN = Me.Tax_YN
        m_Dto.Fract_YN = Me.Fract_YN
        m_Dto.Prompt_For_Price_YN = Me.Prompt_For_Price_YN
        m_Dto.POS_Discountable_YN = Me.POS_Discountable_YN
        m_Dto.Variable_Weight_YN = Me.Variable_Weight_YN
        m_Dto.Food_Stamps_YN = Me.Food_Stamps_YN
        m_Dto.Rain_Check_YN = Me.Rain_Check_YN
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Deposit_Item_ID = Me.Deposit_Item_ID
        ' Each tax slot goes out in its own dto field with no reordering, and an empty slot is
        ' sent as Nothing.
        m_Dto.Tax1_ID = Me.Tax1_ID
        m_Dto.Tax2_ID = Me.Tax2_ID
        m_Dto.Tax3_ID = Me.Tax3_ID
        m_Dto.Tax4_ID = Me.Tax4_ID
        m_Dto.Tax5_ID = Me.Tax5_ID
        m_Dto.Tax6_ID = Me.Tax6_ID
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        m_Dto.Discontinued_YN = Me.Discontinued_YN
        m_Dto.TransmitToScale_YN = Me.TransmitToScale_YN
        m_Dto.CalculateQtyFromPrice_YN = Me.CalculateQtyFromPrice_YN
        m_Dto.SendSpecialPrices_YN = Me.SendSpecialPrices_YN
        m_Dto.PLU_TX = Me.PLU_TX
        m_Dto.Override_Desc_YN = Me.Override_Desc_YN
        m_Dto.Scale_Desc_TX = Me.Scale_Desc_TX
        m_Dto.Wrapped_Tare_Wght_NR = Me.Wrapped_Tare_Wght_NR
        m_Dto.Unwrapped_Tare_Wght_NR = Me.Unwrapped_Tare_Wght_NR
        m_Dto.Ingredients_TX = Me.Ingredients_TX
        m_Dto.Ingredients_ID = Me.Ingredients_ID
        m_Dto.Shelf_Life_TX = Me.Shelf_Life_TX
        m_Dto.Ref_Custom_ID = Me.Ref_Custom_ID
        m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
        m_Dto.Dept_Num_ID = Me.Dept_Num_ID
        m_Dto.Product_Life_TX = Me.Product_Life_TX
        m_Dto.Target_Margin_NR = Me.Target_Margin_NR
        m_Dto.Update_Base_Case_Costs_YN = Me.Update_Base_Case_Costs_YN
        m_Dto.Auto_Update_Cost_YN = Me.Auto_Update_Cost_YN
        m_Dto.Color = Me.Color
        m_Dto.ItemType = Me.ItemType
        m_Dto.Custom = Me.Custom
        m_Dto.Unit_Name_TX = Me.Unit_Name_TX
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Mfg_Type_CD = Me.Mfg_Type_CD
        m_Dto.UPC_TX = Me.UPC_TX
        m_Dto.Average_Margin_Cost_NR = Me.Average_Margin_Cost_NR
        m_Dto.Catalog_Margin_Cost_NR = Me.Catalog_Margin_Cost_NR
        m_Dto.Inventory_Qty_NR = Me.Inventory_Qty_NR
        m_Dto.Last_Price_Change_DT = Me.Last_Price_Change_DT
        ' The getter hands over the stored Decimal? with its scale, so a PriceStore of 3.990 is
        ' read out as 3.990.
        m_Dto.PriceStore = Me.PriceStore
        m_Dto.Start_Time_DT = Me.Start_Time_DT
        m_Dto.Cost_Start_Time_DT = Me.Cost_Start_Time_DT
        m_Dto.Min_Max_ID = Me.Min_Max_ID
        m_Dto.Warehouse_ID = Me.Warehouse_ID
        m_Dto.Order_Min_Qty_NR = Me.Order_Min_Qty_NR
        m_Dto.Order_Max_Qty_NR = Me.Order_Max_Qty_NR
        m_Dto.Primary_Item_Location_ID = Me.Primary_Item_Location_ID
        m_Dto.Primary_Item_Location_Name_Tx = Me.Primary_Item_Location_Name_Tx
        m_Dto.Secondary_Item_Location_ID = Me.Secondary_Item_Location_ID
        m_Dto.Secondary_Item_Location_Name_Tx = Me.Secondary_Item_Location_Name_Tx
        ' NewPrice is sent as stored, without reference to PriceStore or OriginalNewPrice.
        m_Dto.NewPrice = Me.NewPrice
        m_Dto.NewBasePrice = Me.NewBasePrice
        m_Dto.NewCost = Me.NewCost
        m_Dto.Parent_Item_ID = Me.Parent_Item_ID

        ' This runs only after every field of the new dto has been filled.
        GetChildDtos()

        ' The same reference is returned and kept in m_Dto. A caller that edits the returned dto
        ' edits the object m_Dto points to, until the next GetDto or LoadDataFromDto replaces it.
        Return m_Dto

    End Function

    ''' <summary>
    ''' Makes a copy of the current values only. The Original and Old values, IsDeleted, ParentList,
    ''' the edit state and m_Dto are not carried over. Every copied value is a string or a nullable
    ''' value type, so the clone shares no mutable state with the source.
    ''' </summary>
    Public Function GetClone() As CostChange2

        ' The clone goes through New(), so LoadNew runs, and it gets a fresh DtoGUID so its dto
        ' cannot be confused with the source's. The values pass through the setters, so the empty
        ' and equality rules apply against whatever LoadNew left in the fields.
        Return New CostChange2() With {.DtoGUID = Guid.NewGuid(),
            .Item_ID = Me.Item_ID,
            .Name_TX = Me.Name_TX,
            .Desc_TX = Me.Desc_TX,
            .Style_TX = Me.Style_TX,
            .Size_TX = Me.Size_TX,
            .Color_ID = Me.Color_ID,
            .Mfg_ID = Me.Mfg_ID,
            .Ref_Item_CD = Me.Ref_Item_CD,
            .Image_Url_TX = Me.Image_Url_TX,
            .Tax_YN = Me.Tax_YN,
            .Fract_YN = Me.Fract_YN,
            .Prompt_For_Price_YN = Me.Prompt_For_Price_YN,
            .POS_Discountable_YN = Me.POS_Discountable_YN,
            .Variable_Weight_YN = Me.Variable_Weight_YN,
            .Food_Stamps_YN = Me.Food_Stamps_YN,
            .Rain_Check_YN = Me.Rain_Check_YN,
            .Creat_BY = Me.Creat_BY,
            .Creat_DT = Me.Creat_DT,
            .Mod_BY = Me.Mod_BY,
            .Mod_DT = Me.Mod_DT,
            .Activ_YN = Me.Activ_YN,
            .Deposit_Item_ID = Me.Deposit_Item_ID,
            .Tax1_ID = Me.Tax1_ID,
            .Tax2_ID = Me.Tax2_ID,
            .Tax3_ID = Me.Tax3_ID,
            .Tax4_ID = Me.Tax4_ID,
            .Tax5_ID = Me.Tax5_ID,
            .Tax6_ID = Me.Tax6_ID,
            .Category_ID = Me.Category_ID,
            .Sub_Category_ID = Me.Sub_Category_ID,
            .Discontinued_YN = Me.Discontinued_YN,
            .TransmitToScale_YN = Me.TransmitToScale_YN,
            .CalculateQtyFromPrice_YN = Me.CalculateQtyFromPrice_YN,
            .SendSpecialPrices_YN = Me.SendSpecialPrices_YN,
            .PLU_TX = Me.PLU_TX,
            .Override_Desc_YN = Me.Override_Desc_YN,
            .Scale_Desc_TX = Me.Scale_Desc_TX,
            .Wrapped_Tare_Wght_NR = Me.Wrapped_Tare_Wght_NR,
            .Unwrapped_Tare_Wght_NR = Me.Unwrapped_Tare_Wght_NR,
            .Ingredients_TX = Me.Ingredients_TX,
            .Ingredients_ID = Me.Ingredients_ID,
            .Shelf_Life_TX = Me.Shelf_Life_TX,
            .Ref_Custom_ID = Me.Ref_Custom_ID,
            .Ref_Unit_CD = Me.Ref_Unit_CD,
            .Dept_Num_ID = Me.Dept_Num_ID,
            .Product_Life_TX = Me.Product_Life_TX,
            .Target_Margin_NR = Me.Target_Margin_NR,
            .Update_Base_Case_Costs_YN = Me.Update_Base_Case_Costs_YN,
            .Auto_Update_Cost_YN = Me.Auto_Update_Cost_YN,
            .Color = Me.Color,
            .ItemType = Me.ItemType,
            .Custom = Me.Custom,
            .Unit_Name_TX = Me.Unit_Name_TX,
            .Dept_ID = Me.Dept_ID,
            .Mfg_Type_CD = Me.Mfg_Type_CD,
            .UPC_TX = Me.UPC_TX,
            .Average_Margin_Cost_NR = Me.Average_Margin_Cost_NR,
            .Catalog_Margin_Cost_NR = Me.Catalog_Margin_Cost_NR,
            .Inventory_Qty_NR = Me.Inventory_Qty_NR,
            .Last_Price_Change_DT = Me.Last_Price_Change_DT,
            .PriceStore = Me.PriceStore,
            .Start_Time_DT = Me.Start_Time_DT,
            .Cost_Start_Time_DT = Me.Cost_Start_Time_DT,
            .Min_Max_ID = Me.Min_Max_ID,
            .Warehouse_ID = Me.Warehouse_ID,
            .Order_Min_Qty_NR = Me.Order_Min_Qty_NR,
            .Order_Max_Qty_NR = Me.Order_Max_Qty_NR,
            .Primary_Item_Location_ID = Me.Primary_Item_Location_ID,
            .Primary_Item_Location_Name_Tx = Me.Primary_Item_Location_Name_Tx,
            .Secondary_Item_Location_ID = Me.Secondary_Item_Location_ID,
            .Secondary_Item_Location_Name_Tx = Me.Secondary_Item_Location_Name_Tx,
            .NewPrice = Me.NewPrice,
            .NewBasePrice = Me.NewBasePrice,
            .NewCost = Me.NewCost,
            .Parent_Item_ID = Me.Parent_Item_ID
        }

    End Function

#End Region

End Class
