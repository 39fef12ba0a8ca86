Imports System.ComponentModel
Imports Microsoft.SqlServer
Imports System.Data.Common
Imports GalriVik
Imports System.Collections.Generic
Imports FileHelpers

''' <summary>
''' LocalItem keeps three copies of every field of one product record. The first is the live value,
''' the second is a snapshot taken when an edit begins, and the third is a snapshot taken when
''' changes are accepted. The public setters store a value and raise a change notification only when
''' it really differs from what is held. BeginEdit, CancelEdit, AcceptChanges and the full
''' constructor copy fields directly, so none of them raises a notification of its own.
''' </summary>
Public Class LocalItem
    Inherits GalriVik.BaseBizDataObject

#Region "VariableDeclarations"
    ''' <summary>
    ''' Live values. The public setters write these fields and raise notifications. The full
    ''' constructor and CancelEdit write them directly and raise no notification. No field here has
    ''' an initializer, so every String and every Nullable starts as Nothing.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Name text is stored apart from m_Store_Name_TX. No code in this class copies one into the
    ''' other or reads one when the other is empty, so the two can hold unrelated text.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Dept_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' m_Category_ID, m_Sub_Category_ID, m_Category and m_Sub_Category are four separate fields.
    ''' Setting an ID leaves its text as it was, so an ID and its label can disagree until the
    ''' caller assigns both.
    ''' </summary>
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Style_TX As String
    Private m_Size_TX As String
    ''' <summary>
    ''' Kept apart from m_Unit_Name_TX. Each has its own setter, snapshot, baseline and notification
    ''' name, and no code here looks one up from the other.
    ''' </summary>
    Private m_Ref_Unit_CD As String
    Private m_Color_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' m_Mfg_ID, m_Mfg_Type_CD and m_Mfg_Type_Name_TX are assigned independently in every method of
    ''' this class, and none of their setters checks that the three agree.
    ''' </summary>
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Ref_Item_CD As String
    Private m_Image_Url_TX As String
    ''' <summary>
    ''' This flag is not linked to the three tax ID slots. An item can hold any Tax_YN text while
    ''' every tax ID is Nothing, or the reverse, and no setter objects.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    ''' <summary>
    ''' The creation and modification fields are ordinary settable fields. No setter stamps them
    ''' when some other field changes, so they move only when a caller assigns them or the
    ''' constructor or CancelEdit writes them.
    ''' </summary>
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Activ_YN As String
    Private m_UPC_TX As String
    Private m_Color As String
    Private m_ItemType As String
    Private m_Dept As String
    Private m_Category As String
    Private m_Sub_Category As String
    ''' <summary>
    ''' m_Reg_Price_NR and m_Amnt_NR are separate Decimal fields. No code in this class compares
    ''' them, orders them or derives one from the other, so either may be larger or Nothing.
    ''' </summary>
    Private m_Reg_Price_NR As Nullable(Of Decimal)
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_PriceChange_DT As Nullable(Of DateTime)
    Private m_PriceEnd_DT As Nullable(Of DateTime)
    Private m_Mix_Name_TX As String
    Private m_UPC As String
    Private m_PLU As String
    Private m_AutoSku As String
    Private m_Ref_Custom_ID As Nullable(Of Decimal)
    Private m_Custom As String
    Private m_Unit_Name_TX As String
    Private m_Mfg_Type_Name_TX As String
    Private m_Mfg_Type_CD As String
    Private m_Deposit_Item_ID As Nullable(Of Decimal)
    Private m_Tax1_ID As Nullable(Of Decimal)
    Private m_Tax2_ID As Nullable(Of Decimal)
    Private m_Tax3_ID As Nullable(Of Decimal)
    Private m_Deposit_Item_Name_TX As String
    Private m_Inventory_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' The two margin-cost fields and m_Target_Margin_NR are stored side by side. No code here
    ''' computes any of them from the others, from the prices or from the inventory quantity.
    ''' </summary>
    Private m_Average_Margin_Cost_NR As Nullable(Of Decimal)
    Private m_Catalog_Margin_Cost_NR As Nullable(Of Decimal)
    Private m_Discontinued_YN As String
    Private m_TransmitToScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    Private m_PLU_TX As String
    Private m_Override_Desc_YN As String
    Private m_Scale_Desc_TX As String
    ''' <summary>
    ''' Wrapped tare is a Decimal, so it compares by numeric value: 0.10 and 0.1 count as equal.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Unwrapped tare is held as String, unlike the Decimal wrapped tare above, so it compares as
    ''' text. "1.0" over "1" counts as a change, while the same pair for the wrapped tare counts as
    ''' equal.
    ''' </summary>
    Private m_Unwrapped_Tare_Wght_NR As String
    ''' <summary>
    ''' Separate from m_Store_Ingredients_TX and m_Ingredients_ID. The No_Ingredients_Overwrite_YN
    ''' flag is only stored text, and no setter reads it, so it never prevents this field from being
    ''' replaced.
    ''' </summary>
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As Nullable(Of Decimal)
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Dept_Num_ID As Nullable(Of Decimal)
    Private m_Target_Margin_NR As Nullable(Of Decimal)
    Private m_Store_Ingredients_TX As String
    Private m_Store_Name_TX As String
    ''' <summary>
    ''' The Name_TX and Store_Name_TX setters never read this flag. Whatever text it holds blocks no
    ''' assignment made in this class.
    ''' </summary>
    Private m_No_Name_Overwrite_YN As String
    Private m_No_Ingredients_Overwrite_YN As String
    Private m_Label_Format_TX As String
    ''' <summary>
    ''' Stored alongside both tare fields, but neither tare setter reads it, and setting it changes
    ''' neither tare value.
    ''' </summary>
    Private m_Force_Tare_YN As String
    Private m_Product_Group_TX As String
    Private m_Update_Base_Case_Costs_YN As String
    Private m_Auto_Update_Cost_YN As String
    Private m_Web_Item_YN As String
    ''' <summary>
    ''' Stored regardless of what m_Web_Item_YN holds. The two setters do not consult each other, so
    ''' a web category can be set on an item whose web flag is empty.
    ''' </summary>
    Private m_Ref_Web_Category_ID As Nullable(Of Decimal)
    Private m_Prompt_For_Description_YN As String

    ''' <summary>
    ''' Snapshot written only by BeginEdit and read back only by CancelEdit. It keeps the values
    ''' from the first BeginEdit of an edit until a later edit begins, and it is all Nothing before
    ''' any BeginEdit.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The Old fields are read only by CancelEdit, and no property exposes them. Code outside the
    ''' class cannot inspect the rollback values, only restore them by cancelling.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldDesc_TX As String
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldSub_Category_ID As Nullable(Of Decimal)
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldRef_Unit_CD As String
    Private m_OldColor_ID As Nullable(Of Decimal)
    Private m_OldMfg_ID As Nullable(Of Decimal)
    Private m_OldVendor_Name_TX As String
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
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldActiv_YN As String
    Private m_OldUPC_TX As String
    Private m_OldColor As String
    Private m_OldItemType As String
    Private m_OldDept As String
    Private m_OldCategory As String
    Private m_OldSub_Category As String
    ''' <summary>
    ''' Snapshots keep the Decimal's scale. Suppose BeginEdit captures 2.50 and the price is then
    ''' set to 3. CancelEdit puts back 2.50 exactly, a form the setter would never store over an
    ''' existing 2.5.
    ''' </summary>
    Private m_OldReg_Price_NR As Nullable(Of Decimal)
    Private m_OldAmnt_NR As Nullable(Of Decimal)
    Private m_OldPriceChange_DT As Nullable(Of DateTime)
    Private m_OldPriceEnd_DT As Nullable(Of DateTime)
    Private m_OldMix_Name_TX As String
    Private m_OldUPC As String
    Private m_OldPLU As String
    Private m_OldAutoSku As String
    Private m_OldRef_Custom_ID As Nullable(Of Decimal)
    Private m_OldCustom As String
    Private m_OldUnit_Name_TX As String
    Private m_OldMfg_Type_Name_TX As String
    Private m_OldMfg_Type_CD As String
    Private m_OldDeposit_Item_ID As Nullable(Of Decimal)
    Private m_OldTax1_ID As Nullable(Of Decimal)
    Private m_OldTax2_ID As Nullable(Of Decimal)
    Private m_OldTax3_ID As Nullable(Of Decimal)
    Private m_OldDeposit_Item_Name_TX As String
    Private m_OldInventory_Qty_NR As Nullable(Of Decimal)
    Private m_OldAverage_Margin_Cost_NR As Nullable(Of Decimal)
    Private m_OldCatalog_Margin_Cost_NR As Nullable(Of Decimal)
    Private m_OldDiscontinued_YN As String
    Private m_OldTransmitToScale_YN As String
    Private m_OldCalculateQtyFromPrice_YN As String
    Private m_OldSendSpecialPrices_YN As String
    Private m_OldPLU_TX As String
    Private m_OldOverride_Desc_YN As String
    Private m_OldScale_Desc_TX As String
    Private m_OldWrapped_Tare_Wght_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' A text snapshot of the unwrapped tare. CancelEdit restores the exact characters, such as
    ''' "1.0", rather than any numeric equivalent.
    ''' </summary>
    Private m_OldUnwrapped_Tare_Wght_NR As String
    Private m_OldIngredients_TX As String
    Private m_OldIngredients_ID As Nullable(Of Decimal)
    Private m_OldShelf_Life_TX As String
    Private m_OldProduct_Life_TX As String
    Private m_OldDept_Num_ID As Nullable(Of Decimal)
    Private m_OldTarget_Margin_NR As Nullable(Of Decimal)
    Private m_OldStore_Ingredients_TX As String
    Private m_OldStore_Name_TX As String
    Private m_OldNo_Name_Overwrite_YN As String
    Private m_OldNo_Ingredients_Overwrite_YN As String
    Private m_OldLabel_Format_TX As String
    Private m_OldForce_Tare_YN As String
    Private m_OldProduct_Group_TX As String
    Private m_OldUpdate_Base_Case_Costs_YN As String
    Private m_OldAuto_Update_Cost_YN As String
    Private m_OldWeb_Item_YN As String
    Private m_OldRef_Web_Category_ID As Nullable(Of Decimal)
    Private m_OldPrompt_For_Description_YN As String

    ''' <summary>
    ''' Baseline written only by AcceptChanges and exposed read-only through the Original*
    ''' properties. The setters, BeginEdit and CancelEdit never touch it, so it shows the record as
    ''' of the last accept. Before the first accept every field here is Nothing.
    ''' </summary>
    Private m_OrgItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Unlike the Old fields, each Org field has a matching read-only Original property. The
    ''' baseline is readable from outside, but it can change only through AcceptChanges.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgDesc_TX As String
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgSub_Category_ID As Nullable(Of Decimal)
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgRef_Unit_CD As String
    Private m_OrgColor_ID As Nullable(Of Decimal)
    Private m_OrgMfg_ID As Nullable(Of Decimal)
    Private m_OrgVendor_Name_TX As String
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
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgActiv_YN As String
    Private m_OrgUPC_TX As String
    Private m_OrgColor As String
    Private m_OrgItemType As String
    Private m_OrgDept As String
    Private m_OrgCategory As String
    Private m_OrgSub_Category As String
    ''' <summary>
    ''' Written only at AcceptChanges, so while an edit is open this still shows the price from the
    ''' last accept, not the one captured at BeginEdit. The Old and Org snapshots can hold different
    ''' prices at the same moment.
    ''' </summary>
    Private m_OrgReg_Price_NR As Nullable(Of Decimal)
    Private m_OrgAmnt_NR As Nullable(Of Decimal)
    Private m_OrgPriceChange_DT As Nullable(Of DateTime)
    Private m_OrgPriceEnd_DT As Nullable(Of DateTime)
    Private m_OrgMix_Name_TX As String
    Private m_OrgUPC As String
    Private m_OrgPLU As String
    Private m_OrgAutoSku As String
    Private m_OrgRef_Custom_ID As Nullable(Of Decimal)
    Private m_OrgCustom As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgMfg_Type_Name_TX As String
    Private m_OrgMfg_Type_CD As String
    Private m_OrgDeposit_Item_ID As Nullable(Of Decimal)
    Private m_OrgTax1_ID As Nullable(Of Decimal)
    Private m_OrgTax2_ID As Nullable(Of Decimal)
    Private m_OrgTax3_ID As Nullable(Of Decimal)
    Private m_OrgDeposit_Item_Name_TX As String
    Private m_OrgInventory_Qty_NR As Nullable(Of Decimal)
    Private m_OrgAverage_Margin_Cost_NR As Nullable(Of Decimal)
    Private m_OrgCatalog_Margin_Cost_NR As Nullable(Of Decimal)
    Private m_OrgDiscontinued_YN As String
    Private m_OrgTransmitToScale_YN As String
    Private m_OrgCalculateQtyFromPrice_YN As String
    Private m_OrgSendSpecialPrices_YN As String
    Private m_OrgPLU_TX As String
    Private m_OrgOverride_Desc_YN As String
    Private m_OrgScale_Desc_TX As String
    Private m_OrgWrapped_Tare_Wght_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Holds the unwrapped tare text as of the last accept. Comparing it with
    ''' Unwrapped_Tare_Wght_NR is a text comparison, so "1.0" and "1" report a change even though
    ''' they are numerically equal.
    ''' </summary>
    Private m_OrgUnwrapped_Tare_Wght_NR As String
    Private m_OrgIngredients_TX As String
    Private m_OrgIngredients_ID As Nullable(Of Decimal)
    Private m_OrgShelf_Life_TX As String
    Private m_OrgProduct_Life_TX As String
    Private m_OrgDept_Num_ID As Nullable(Of Decimal)
    Private m_OrgTarget_Margin_NR As Nullable(Of Decimal)
    Private m_OrgStore_Ingredients_TX As String
    Private m_OrgStore_Name_TX As String
    Private m_OrgNo_Name_Overwrite_YN As String
    Private m_OrgNo_Ingredients_Overwrite_YN As String
    Private m_OrgLabel_Format_TX As String
    Private m_OrgForce_Tare_YN As String
    Private m_OrgProduct_Group_TX As String
    Private m_OrgUpdate_Base_Case_Costs_YN As String
    Private m_OrgAuto_Update_Cost_YN As String
    Private m_OrgWeb_Item_YN As String
    Private m_OrgRef_Web_Category_ID As Nullable(Of Decimal)
    Private m_OrgPrompt_For_Description_YN As String
#End Region

#Region "Constructors"

    ''' <summary>
    ''' Parameterless constructor, also used by GetClone. It assigns none of the item fields itself;
    ''' only LoadNew runs.
    ''' </summary>
    Public Sub New()
        ' Object initializers, such as the one in GetClone, run only after this call returns.
        ' Every setter comparison made there is therefore against the state LoadNew leaves in the
        ' fields, and a field LoadNew leaves non-empty can make an incoming empty value count as a
        ' change.
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the live fields straight from the arguments, in declaration order. The arguments are
    ''' positional and many share a type, so two swapped String or Decimal arguments compile without
    ''' complaint and land in the wrong fields. Unlike the parameterless constructor, this one does
    ''' not call LoadNew. It fills neither snapshot, so every Original* property reads Nothing until
    ''' AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nDesc_TX As String, ByVal nDept_ID As Nullable(Of Decimal), ByVal nCategory_ID As Nullable(Of Decimal), ByVal nSub_Category_ID As Nullable(Of Decimal), ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nRef_Unit_CD As String, ByVal nColor_ID As Nullable(Of Decimal), ByVal nMfg_ID As Nullable(Of Decimal), ByVal nVendor_Name_TX As String, ByVal nRef_Item_CD As String, ByVal nImage_Url_TX As String, ByVal nTax_YN As String, ByVal nFract_YN As String, ByVal nPrompt_For_Price_YN As String, ByVal nPOS_Discountable_YN As String, ByVal nVariable_Weight_YN As String, ByVal nFood_Stamps_YN As String, ByVal nRain_Check_YN As String, ByVal nCreat_BY As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nActiv_YN As String, ByVal nUPC_TX As String, ByVal nColor As String, ByVal nItemType As String, ByVal nDept As String, ByVal nCategory As String, ByVal nSub_Category As String, ByVal nReg_Price_NR As Nullable(Of Decimal), ByVal nAmnt_NR As Nullable(Of Decimal), ByVal nPriceChange_DT As Nullable(Of DateTime), ByVal nPriceEnd_DT As Nullable(Of DateTime), ByVal nMix_Name_TX As String, ByVal nUPC As String, ByVal nPLU As String, ByVal nAutoSku As String, ByVal nRef_Custom_ID As Nullable(Of Decimal), ByVal nCustom As String, ByVal nUnit_Name_TX As String, ByVal nMfg_Type_Name_TX As String, ByVal nMfg_Type_CD As String, ByVal nDeposit_Item_ID As Nullable(Of Decimal), ByVal nTax1_ID As Nullable(Of Decimal), ByVal nTax2_ID As Nullable(Of Decimal), ByVal nTax3_ID As Nullable(Of Decimal), ByVal nDeposit_Item_Name_TX As String, ByVal nInventory_Qty_NR As Nullable(Of Decimal), ByVal nAverage_Margin_Cost_NR As Nullable(Of Decimal), ByVal nCatalog_Margin_Cost_NR As Nullable(Of Decimal), ByVal nDiscontinued_YN As String, ByVal nTransmitToScale_YN As String, ByVal nCalculateQtyFromPrice_YN As String, ByVal nSendSpecialPrices_YN As String, ByVal nPLU_TX As String, ByVal nOverride_Desc_YN As String, ByVal nScale_Desc_TX As String, ByVal nWrapped_Tare_Wght_NR As Nullable(Of Decimal), ByVal nUnwrapped_Tare_Wght_NR As String, ByVal nIngredients_TX As String, ByVal nIngredients_ID As Nullable(Of Decimal), ByVal nShelf_Life_TX As String, ByVal nProduct_Life_TX As String, ByVal nDept_Num_ID As Nullable(Of Decimal), ByVal nTarget_Margin_NR As Nullable(Of Decimal), ByVal nStore_Ingredients_TX As String, ByVal nStore_Name_TX As String, ByVal nNo_Name_Overwrite_YN As String, ByVal nNo_Ingredients_Overwrite_YN As String, ByVal nLabel_Format_TX As String, ByVal nForce_Tare_YN As String, ByVal nProduct_Group_TX As String, ByVal nUpdate_Base_Case_Costs_YN As String, ByVal nAuto_Update_Cost_YN As String, ByVal nWeb_Item_YN As String, ByVal nRef_Web_Category_ID As Nullable(Of Decimal), ByVal nPrompt_For_Description_YN As String)
        ' These direct writes bypass the setters, so no notification is raised. An empty string is
        ' also stored exactly as given. A setter would skip an empty string when the field already
        ' holds Nothing.
        m_Item_ID = nItem_ID
        ' Suppose "" is passed here. The field keeps "", and a later Name_TX = Nothing finds both
        ' sides empty under IsNullOrEmpty, so it changes nothing. The empty form chosen at
        ' construction therefore stays until non-empty text replaces it, and it is "" rather than
        ' Nothing that AcceptChanges later copies into OriginalName_TX.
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
        ' Stored with no check at all. Lowercase text, or text that is neither Y nor N, lands in
        ' the field unchanged, and the setter's later case-sensitive comparison treats it as a
        ' distinct value.
        m_Tax_YN = nTax_YN
        m_Fract_YN = nFract_YN
        m_Prompt_For_Price_YN = nPrompt_For_Price_YN
        m_POS_Discountable_YN = nPOS_Discountable_YN
        m_Variable_Weight_YN = nVariable_Weight_YN
        m_Food_Stamps_YN = nFood_Stamps_YN
        m_Rain_Check_YN = nRain_Check_YN
        m_Creat_BY = nCreat_BY
        ' The DateTime is stored with whatever Kind the caller supplies. Nothing here converts it
        ' to local or universal time, and a later setter call with equal ticks but another Kind
        ' will not replace it.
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
        ' Stored with the caller's scale. Passing 2.50 keeps 2.50 in the field. A later
        ' Reg_Price_NR = 2.5 through the setter compares equal as Decimal and leaves 2.50 in
        ' place, so the constructor decides the scale that stays.
        m_Reg_Price_NR = nReg_Price_NR
        ' Nothing and 0 behave differently here. Nothing leaves the amount unset, and a later
        ' setter assignment of any value counts as a change. A 0 stores a real zero, against which
        ' the setter compares numerically, so a later 0.00 is ignored.
        m_Amnt_NR = nAmnt_NR
        m_PriceChange_DT = nPriceChange_DT
        m_PriceEnd_DT = nPriceEnd_DT
        m_Mix_Name_TX = nMix_Name_TX
        m_UPC = nUPC
        m_PLU = nPLU
        m_AutoSku = nAutoSku
        m_Ref_Custom_ID = nRef_Custom_ID
        m_Custom = nCustom
        m_Unit_Name_TX = nUnit_Name_TX
        m_Mfg_Type_Name_TX = nMfg_Type_Name_TX
        m_Mfg_Type_CD = nMfg_Type_CD
        m_Deposit_Item_ID = nDeposit_Item_ID
        m_Tax1_ID = nTax1_ID
        m_Tax2_ID = nTax2_ID
        m_Tax3_ID = nTax3_ID
        m_Deposit_Item_Name_TX = nDeposit_Item_Name_TX
        m_Inventory_Qty_NR = nInventory_Qty_NR
        m_Average_Margin_Cost_NR = nAverage_Margin_Cost_NR
        m_Catalog_Margin_Cost_NR = nCatalog_Margin_Cost_NR
        m_Discontinued_YN = nDiscontinued_YN
        m_TransmitToScale_YN = nTransmitToScale_YN
        m_CalculateQtyFromPrice_YN = nCalculateQtyFromPrice_YN
        m_SendSpecialPrices_YN = nSendSpecialPrices_YN
        m_PLU_TX = nPLU_TX
        m_Override_Desc_YN = nOverride_Desc_YN
        m_Scale_Desc_TX = nScale_Desc_TX
        m_Wrapped_Tare_Wght_NR = nWrapped_Tare_Wght_NR
        ' The parameter is typed String, so the text is stored exactly as given, with no parsing,
        ' trimming or number formatting. Passing "0.250" keeps the three decimal places and the
        ' trailing zero.
        m_Unwrapped_Tare_Wght_NR = nUnwrapped_Tare_Wght_NR
        m_Ingredients_TX = nIngredients_TX
        m_Ingredients_ID = nIngredients_ID
        m_Shelf_Life_TX = nShelf_Life_TX
        m_Product_Life_TX = nProduct_Life_TX
        m_Dept_Num_ID = nDept_Num_ID
        m_Target_Margin_NR = nTarget_Margin_NR
        m_Store_Ingredients_TX = nStore_Ingredients_TX
        m_Store_Name_TX = nStore_Name_TX
        m_No_Name_Overwrite_YN = nNo_Name_Overwrite_YN
        m_No_Ingredients_Overwrite_YN = nNo_Ingredients_Overwrite_YN
        m_Label_Format_TX = nLabel_Format_TX
        m_Force_Tare_YN = nForce_Tare_YN
        m_Product_Group_TX = nProduct_Group_TX
        m_Update_Base_Case_Costs_YN = nUpdate_Base_Case_Costs_YN
        m_Auto_Update_Cost_YN = nAuto_Update_Cost_YN
        m_Web_Item_YN = nWeb_Item_YN
        m_Ref_Web_Category_ID = nRef_Web_Category_ID
        ' m_ParentList is not assigned anywhere in this constructor. An item built this way has no
        ' parent and no list connections until the collection links it through the Friend field or
        ' a caller sets ParentList.
        m_Prompt_For_Description_YN = nPrompt_For_Description_YN
    End Sub

    ''' <summary>
    ''' Friend so the collection can link an item without going through the ParentList setter. A
    ''' link made that way does not copy the list's connections. CancelEdit reads this field to take
    ''' an unsaved new item back out of its list.
    ''' </summary>
    Friend m_ParentList As LocalItemCollection
    ''' <summary>
    ''' Binding an item to a list also binds it to that list's connections. An item moved to another
    ''' list therefore picks up that list's DBConn and LocalDBConn.
    ''' </summary>
    Public Property ParentList() As LocalItemCollection
        Get
            ' Returns the field directly. A link the collection made through the Friend field
            ' shows up here even though that path handed the item no connections.
            Return m_ParentList
        End Get
        Set(ByVal value As LocalItemCollection)
            ' The field is assigned before the connection calls, and value must not be Nothing
            ' because value.DBConn dereferences it. If Nothing is assigned, m_ParentList is
            ' already cleared by the time the exception is raised.
            m_ParentList = value
            ' If SetDBConn throws, LocalSetDBConn is never reached. The local connection then
            ' keeps its previous value while m_ParentList already names the new list.
            SetDBConn(value.DBConn)
            ' Called second, with the same list as the source. After a set that completes, the
            ' item has been handed both connections of that one list, never a mix from two lists.
            LocalSetDBConn(value.LocalDBConn)
        End Set
    End Property
    ''' <summary>
    ''' Makes the current values the saved baseline by copying every live field into its Org field.
    ''' From then on each Original* property equals its live property. The Old snapshot and the
    ''' editing flag are not touched here.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Plain field copies, so no notification is raised for any Original* value. Strings are
        ' immutable and the Nullable fields are value types, so later edits to the live fields
        ' cannot change these copies.
        m_OrgItem_ID = m_Item_ID
        ' The reference is copied as is. A live "" becomes "" in OriginalName_TX and a live
        ' Nothing stays Nothing, so a later comparison can tell the two empty forms apart.
        m_OrgName_TX = m_Name_TX
        m_OrgDesc_TX = m_Desc_TX
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgColor_ID = m_Color_ID
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgImage_Url_TX = m_Image_Url_TX
        m_OrgTax_YN = m_Tax_YN
        m_OrgFract_YN = m_Fract_YN
        m_OrgPrompt_For_Price_YN = m_Prompt_For_Price_YN
        m_OrgPOS_Discountable_YN = m_POS_Discountable_YN
        m_OrgVariable_Weight_YN = m_Variable_Weight_YN
        m_OrgFood_Stamps_YN = m_Food_Stamps_YN
        m_OrgRain_Check_YN = m_Rain_Check_YN
        m_OrgCreat_BY = m_Creat_BY
        ' DateTimes are copied with their Kind, so the baseline keeps the Kind the live value had
        ' at accept time, including a Kind the setter would have refused to change.
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgUPC_TX = m_UPC_TX
        m_OrgColor = m_Color
        m_OrgItemType = m_ItemType
        m_OrgDept = m_Dept
        m_OrgCategory = m_Category
        m_OrgSub_Category = m_Sub_Category
        ' Copied with its scale intact. A live 2.50 gives an OriginalReg_Price_NR of 2.50, which
        ' still equals 2.5 under Decimal comparison but formats with two decimal places.
        m_OrgReg_Price_NR = m_Reg_Price_NR
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgPriceChange_DT = m_PriceChange_DT
        m_OrgPriceEnd_DT = m_PriceEnd_DT
        m_OrgMix_Name_TX = m_Mix_Name_TX
        m_OrgUPC = m_UPC
        m_OrgPLU = m_PLU
        m_OrgAutoSku = m_AutoSku
        m_OrgRef_Custom_ID = m_Ref_Custom_ID
        m_OrgCustom = m_Custom
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgMfg_Type_Name_TX = m_Mfg_Type_Name_TX
        m_OrgMfg_Type_CD = m_Mfg_Type_CD
        m_OrgDeposit_Item_ID = m_Deposit_Item_ID
        m_OrgTax1_ID = m_Tax1_ID
        m_OrgTax2_ID = m_Tax2_ID
        m_OrgTax3_ID = m_Tax3_ID
        m_OrgDeposit_Item_Name_TX = m_Deposit_Item_Name_TX
        m_OrgInventory_Qty_NR = m_Inventory_Qty_NR
        m_OrgAverage_Margin_Cost_NR = m_Average_Margin_Cost_NR
        m_OrgCatalog_Margin_Cost_NR = m_Catalog_Margin_Cost_NR
        m_OrgDiscontinued_YN = m_Discontinued_YN
        m_OrgTransmitToScale_YN = m_TransmitToScale_YN
        m_OrgCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
        m_OrgSendSpecialPrices_YN = m_SendSpecialPrices_YN
        m_OrgPLU_TX = m_PLU_TX
        m_OrgOverride_Desc_YN = m_Override_Desc_YN
        m_OrgScale_Desc_TX = m_Scale_Desc_TX
        m_OrgWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
        ' Copied as text, so the baseline keeps the exact characters the live field held, with
        ' trailing zeros and any spaces.
        m_OrgUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
        m_OrgIngredients_TX = m_Ingredients_TX
        m_OrgIngredients_ID = m_Ingredients_ID
        m_OrgShelf_Life_TX = m_Shelf_Life_TX
        m_OrgProduct_Life_TX = m_Product_Life_TX
        m_OrgDept_Num_ID = m_Dept_Num_ID
        m_OrgTarget_Margin_NR = m_Target_Margin_NR
        m_OrgStore_Ingredients_TX = m_Store_Ingredients_TX
        m_OrgStore_Name_TX = m_Store_Name_TX
        m_OrgNo_Name_Overwrite_YN = m_No_Name_Overwrite_YN
        m_OrgNo_Ingredients_Overwrite_YN = m_No_Ingredients_Overwrite_YN
        m_OrgLabel_Format_TX = m_Label_Format_TX
        m_OrgForce_Tare_YN = m_Force_Tare_YN
        m_OrgProduct_Group_TX = m_Product_Group_TX
        m_OrgUpdate_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
        m_OrgAuto_Update_Cost_YN = m_Auto_Update_Cost_YN
        m_OrgWeb_Item_YN = m_Web_Item_YN
        m_OrgRef_Web_Category_ID = m_Ref_Web_Category_ID
        m_OrgPrompt_For_Description_YN = m_Prompt_For_Description_YN
        ' The base call comes last, so whatever it does already sees every Org field holding the
        ' new baseline.
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Opens an edit by copying the live values into the Old fields, which CancelEdit restores if
    ''' the edit is cancelled.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' While an edit is open, repeated BeginEdit calls keep the first snapshot. A cancel then
        ' rolls back to the state from when editing began, not to the state at the latest call.
        ' Without this guard, a second BeginEdit in the middle of an edit would capture
        ' half-edited values as the rollback point.
        If Not m_Editing Then
            ' Direct copies, with no notification. A new field needs an entry here, in CancelEdit,
            ' in AcceptChanges, in the full constructor and in GetClone. Otherwise it will not
            ' roll back, will not appear in its Original* property, or will not be cloned.
            m_OldItem_ID = m_Item_ID
            ' Trace: Name_TX is "A" and BeginEdit captures "A". A setter then changes it to "B". A
            ' second BeginEdit skips this block, so CancelEdit restores "A", not "B".
            m_OldName_TX = m_Name_TX
            m_OldDesc_TX = m_Desc_TX
            m_OldDept_ID = m_Dept_ID
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldColor_ID = m_Color_ID
            m_OldMfg_ID = m_Mfg_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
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
            ' Captured with its Kind as well as its ticks. A cancel therefore gives back the exact
            ' DateTime held at edit start, not just one that compares equal.
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldUPC_TX = m_UPC_TX
            m_OldColor = m_Color
            m_OldItemType = m_ItemType
            m_OldDept = m_Dept
            m_OldCategory = m_Category
            m_OldSub_Category = m_Sub_Category
            ' Captured regardless of any Original value. This snapshot differs from
            ' OriginalReg_Price_NR when the price changed after the last accept but before this
            ' edit began.
            m_OldReg_Price_NR = m_Reg_Price_NR
            m_OldAmnt_NR = m_Amnt_NR
            m_OldPriceChange_DT = m_PriceChange_DT
            m_OldPriceEnd_DT = m_PriceEnd_DT
            m_OldMix_Name_TX = m_Mix_Name_TX
            m_OldUPC = m_UPC
            m_OldPLU = m_PLU
            m_OldAutoSku = m_AutoSku
            m_OldRef_Custom_ID = m_Ref_Custom_ID
            m_OldCustom = m_Custom
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldMfg_Type_Name_TX = m_Mfg_Type_Name_TX
            m_OldMfg_Type_CD = m_Mfg_Type_CD
            m_OldDeposit_Item_ID = m_Deposit_Item_ID
            m_OldTax1_ID = m_Tax1_ID
            m_OldTax2_ID = m_Tax2_ID
            m_OldTax3_ID = m_Tax3_ID
            m_OldDeposit_Item_Name_TX = m_Deposit_Item_Name_TX
            m_OldInventory_Qty_NR = m_Inventory_Qty_NR
            m_OldAverage_Margin_Cost_NR = m_Average_Margin_Cost_NR
            m_OldCatalog_Margin_Cost_NR = m_Catalog_Margin_Cost_NR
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
            m_OldProduct_Life_TX = m_Product_Life_TX
            m_OldDept_Num_ID = m_Dept_Num_ID
            m_OldTarget_Margin_NR = m_Target_Margin_NR
            m_OldStore_Ingredients_TX = m_Store_Ingredients_TX
            m_OldStore_Name_TX = m_Store_Name_TX
            m_OldNo_Name_Overwrite_YN = m_No_Name_Overwrite_YN
            m_OldNo_Ingredients_Overwrite_YN = m_No_Ingredients_Overwrite_YN
            m_OldLabel_Format_TX = m_Label_Format_TX
            m_OldForce_Tare_YN = m_Force_Tare_YN
            m_OldProduct_Group_TX = m_Product_Group_TX
            m_OldUpdate_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
            m_OldAuto_Update_Cost_YN = m_Auto_Update_Cost_YN
            m_OldWeb_Item_YN = m_Web_Item_YN
            m_OldRef_Web_Category_ID = m_Ref_Web_Category_ID
            m_OldPrompt_For_Description_YN = m_Prompt_For_Description_YN
        End If
        ' Set on every call, after the snapshot, whether or not an edit was already open.
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Rolls the live values back to the BeginEdit snapshot and closes the edit. An item flagged as
    ''' new is also removed from its parent list, so cancelling a row that was just added discards
    ''' that row.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Values are restored only while an edit is open, because outside an edit the Old fields
        ' may be Nothing or hold a snapshot from an earlier edit.
        If m_Editing Then
            ' Restored by field, not through the setters, so no notification is raised for any
            ' rolled-back value. Listeners are not told that these properties went back.
            m_Item_ID = m_OldItem_ID
            ' If BeginEdit ran before any name was set, the snapshot holds Nothing and this line
            ' clears the name again, even if the edit gave it text.
            m_Name_TX = m_OldName_TX
            m_Desc_TX = m_OldDesc_TX
            m_Dept_ID = m_OldDept_ID
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Color_ID = m_OldColor_ID
            m_Mfg_ID = m_OldMfg_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Image_Url_TX = m_OldImage_Url_TX
            m_Tax_YN = m_OldTax_YN
            m_Fract_YN = m_OldFract_YN
            m_Prompt_For_Price_YN = m_OldPrompt_For_Price_YN
            m_POS_Discountable_YN = m_OldPOS_Discountable_YN
            m_Variable_Weight_YN = m_OldVariable_Weight_YN
            m_Food_Stamps_YN = m_OldFood_Stamps_YN
            m_Rain_Check_YN = m_OldRain_Check_YN
            m_Creat_BY = m_OldCreat_BY
            ' Restores the captured DateTime with its original Kind. The Creat_DT setter would not
            ' do that when only the Kind differed, because it sees equal ticks as no change.
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_UPC_TX = m_OldUPC_TX
            m_Color = m_OldColor
            m_ItemType = m_OldItemType
            m_Dept = m_OldDept
            m_Category = m_OldCategory
            m_Sub_Category = m_OldSub_Category
            ' Suppose the editing flag is still set when AcceptChanges comes between BeginEdit and
            ' CancelEdit. The cancel restores the BeginEdit value: begin at 5, set 6, accept,
            ' cancel. The price is back at 5 while OriginalReg_Price_NR still reads 6.
            m_Reg_Price_NR = m_OldReg_Price_NR
            m_Amnt_NR = m_OldAmnt_NR
            m_PriceChange_DT = m_OldPriceChange_DT
            m_PriceEnd_DT = m_OldPriceEnd_DT
            m_Mix_Name_TX = m_OldMix_Name_TX
            m_UPC = m_OldUPC
            m_PLU = m_OldPLU
            m_AutoSku = m_OldAutoSku
            m_Ref_Custom_ID = m_OldRef_Custom_ID
            m_Custom = m_OldCustom
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Mfg_Type_Name_TX = m_OldMfg_Type_Name_TX
            m_Mfg_Type_CD = m_OldMfg_Type_CD
            m_Deposit_Item_ID = m_OldDeposit_Item_ID
            m_Tax1_ID = m_OldTax1_ID
            m_Tax2_ID = m_OldTax2_ID
            m_Tax3_ID = m_OldTax3_ID
            m_Deposit_Item_Name_TX = m_OldDeposit_Item_Name_TX
            m_Inventory_Qty_NR = m_OldInventory_Qty_NR
            m_Average_Margin_Cost_NR = m_OldAverage_Margin_Cost_NR
            m_Catalog_Margin_Cost_NR = m_OldCatalog_Margin_Cost_NR
            m_Discontinued_YN = m_OldDiscontinued_YN
            m_TransmitToScale_YN = m_OldTransmitToScale_YN
            m_CalculateQtyFromPrice_YN = m_OldCalculateQtyFromPrice_YN
            m_SendSpecialPrices_YN = m_OldSendSpecialPrices_YN
            m_PLU_TX = m_OldPLU_TX
            m_Override_Desc_YN = m_OldOverride_Desc_YN
            m_Scale_Desc_TX = m_OldScale_Desc_TX
            m_Wrapped_Tare_Wght_NR = m_OldWrapped_Tare_Wght_NR
            ' Text restore. A tare captured as "1.0" comes back as "1.0", whatever text the edit
            ' put there.
            m_Unwrapped_Tare_Wght_NR = m_OldUnwrapped_Tare_Wght_NR
            m_Ingredients_TX = m_OldIngredients_TX
            m_Ingredients_ID = m_OldIngredients_ID
            m_Shelf_Life_TX = m_OldShelf_Life_TX
            m_Product_Life_TX = m_OldProduct_Life_TX
            m_Dept_Num_ID = m_OldDept_Num_ID
            m_Target_Margin_NR = m_OldTarget_Margin_NR
            m_Store_Ingredients_TX = m_OldStore_Ingredients_TX
            m_Store_Name_TX = m_OldStore_Name_TX
            m_No_Name_Overwrite_YN = m_OldNo_Name_Overwrite_YN
            m_No_Ingredients_Overwrite_YN = m_OldNo_Ingredients_Overwrite_YN
            m_Label_Format_TX = m_OldLabel_Format_TX
            m_Force_Tare_YN = m_OldForce_Tare_YN
            m_Product_Group_TX = m_OldProduct_Group_TX
            m_Update_Base_Case_Costs_YN = m_OldUpdate_Base_Case_Costs_YN
            m_Auto_Update_Cost_YN = m_OldAuto_Update_Cost_YN
            m_Web_Item_YN = m_OldWeb_Item_YN
            m_Ref_Web_Category_ID = m_OldRef_Web_Category_ID
            m_Prompt_For_Description_YN = m_OldPrompt_For_Description_YN
        End If
        ' Runs whether or not an edit was open. A second CancelEdit on the same new item calls
        ' Remove on the same list again. The parent check covers items never placed in a list.
        If Me.m_NewObject And Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
        ' Cleared last, so the editing flag is still True while Remove runs.
        m_Editing = False
    End Sub
#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Item_ID is also what PkId returns, so changing it changes the key that identifies this
    ''' record.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            ' Returns the Nullable as stored. Reading .Value when no ID is set throws
            ' InvalidOperationException, so callers that need the number check HasValue first.
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Nullable setter rule, which every Nullable property below shares. A change from
            ' Nothing to a value, from a value to Nothing, or from one value to a different value
            ' is stored and notified. Nothing over Nothing, or a value equal to the current one,
            ' stores nothing and raises nothing. On a Nullable, "Is Nothing" tests whether it
            ' holds a value. Both sides of the plain And are evaluated, which is harmless because
            ' neither side has side effects.
            If Not value Is Nothing And m_Item_ID Is Nothing Then
                ' Example: the field is Nothing and 7 is assigned. The first test is true, 7 is
                ' stored and the change is raised.
                m_Item_ID = value
                ' Raises the literal "Item_ID". If the property is renamed, this string, and the
                ' two matching strings below, must change with it. Otherwise listeners keyed on
                ' the new name hear nothing.
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf Not m_Item_ID Is Nothing And value Is Nothing Then
                ' Example: the field holds 7 and Nothing is assigned. The first test fails because
                ' value is empty, the second passes, and the field is cleared.
                m_Item_ID = value
                ' After this notification PkId reports Nothing, because it now boxes an empty
                ' Item_ID.
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Item_ID Is Nothing AndAlso Not value.Equals(m_Item_ID) Then
                ' Item_ID feeds PkId, so a value stored here changes the key reported for this
                ' record at once, even in the middle of an open edit.
                m_Item_ID = value
                ' The field is stored before the notification, so a handler that reads Item_ID
                ' sees the new value.
                Me.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String setter rule, which every String property below shares.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            ' Returns the field as stored. It holds "" only if the constructor or CancelEdit wrote
            ' "", or if a setter cleared non-empty text by assigning "".
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Nothing and "" count as the same empty state. Text replacing an empty value, or an
            ' empty value replacing text, is stored and notified. Switching between Nothing and ""
            ' stores nothing. For example, assigning "" while the field is Nothing leaves it
            ' Nothing and raises no notification. Whitespace counts as text, so " " over Nothing
            ' is stored and notified.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                ' Example: the field is Nothing and "Milk" is assigned. The first test passes,
                ' "Milk" is stored and "Name_TX" is raised.
                m_Name_TX = value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                ' The clearing branch stores the caller's empty form. Assigning "" stores "", and
                ' assigning Nothing stores Nothing, so which empty value the field ends with
                ' depends on what was assigned.
                m_Name_TX = value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                ' Reached only when both texts are non-empty and differ under ordinal comparison,
                ' for example "milk" over "Milk". value.Equals is never called on Nothing, because
                ' the AndAlso tests come first.
                m_Name_TX = value
                ' The notification follows the store, so handlers reading Name_TX see the new
                ' text.
                Me.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Changing the description leaves Scale_Desc_TX and Override_Desc_YN as they were. Each keeps
    ''' its own value and raises its own notification.
    ''' </summary>
    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal value As String)
            ' Example: the field holds "Blue sweater" and " " is assigned. A single space is not
            ' empty, so this test fails, the third test compares the texts, and " " is stored.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Desc_TX) Then
                m_Desc_TX = value
                Me.NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(value) Then
                m_Desc_TX = value
                Me.NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) AndAlso Not value.Equals(m_Desc_TX) Then
                ' Trailing spaces count. "Sweater " over "Sweater" is stored and notified, because
                ' the comparison is ordinal and nothing trims the text.
                m_Desc_TX = value
                Me.NotifyPropertyChanged("Desc_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Raises only "Dept_ID". Dept and Dept_Num_ID raise nothing and keep their old values when the
    ''' ID changes.
    ''' </summary>
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Dept_ID Is Nothing Then
                m_Dept_ID = value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf Not m_Dept_ID Is Nothing And value Is Nothing Then
                m_Dept_ID = value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Dept_ID Is Nothing AndAlso Not value.Equals(m_Dept_ID) Then
                ' Negative numbers compare like any other Decimal. -3 over 3 is stored and
                ' notified, and no sign check is made.
                m_Dept_ID = value
                Me.NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Notifies only "Category_ID". The Category text and Sub_Category_ID keep what they held, so a
    ''' listener that wants the label must watch "Category" as well.
    ''' </summary>
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Category_ID Is Nothing Then
                ' Example: the field is Nothing and 12 is assigned, so it is stored and notified.
                ' Assigning 12 again then matches the stored value, and nothing happens.
                m_Category_ID = value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf Not m_Category_ID Is Nothing And value Is Nothing Then
                m_Category_ID = value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Category_ID Is Nothing AndAlso Not value.Equals(m_Category_ID) Then
                m_Category_ID = value
                Me.NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No check ties this ID to Category_ID. A sub-category ID can be set while Category_ID is
    ''' Nothing.
    ''' </summary>
    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Sub_Category_ID Is Nothing Then
                m_Sub_Category_ID = value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Not m_Sub_Category_ID Is Nothing And value Is Nothing Then
                m_Sub_Category_ID = value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Sub_Category_ID Is Nothing AndAlso Not value.Equals(m_Sub_Category_ID) Then
                ' Example: the field holds 4 and 4.00 is assigned. Decimal equality treats them as
                ' equal, so 4 stays and nothing is raised.
                m_Sub_Category_ID = value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Holds free text. This setter applies no length limit and no format check.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
                ' Example: the field holds "" from the constructor and "Slim" is assigned.
                ' IsNullOrEmpty treats "" like Nothing, so this first test passes and "Slim" is
                ' stored.
                m_Style_TX = value
                Me.NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
                m_Style_TX = value
                Me.NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not value.Equals(m_Style_TX) Then
                m_Style_TX = value
                Me.NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as text, so "10" and "10.0" are different sizes to this setter, and assigning one
    ''' over the other notifies.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = value
                Me.NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
                ' Example: the field holds "M" and Nothing is assigned. The second test passes,
                ' the field becomes Nothing and "Size_TX" is raised.
                m_Size_TX = value
                Me.NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not value.Equals(m_Size_TX) Then
                m_Size_TX = value
                Me.NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not linked to Unit_Name_TX. Changing the code leaves the unit name as it was and raises only
    ''' "Ref_Unit_CD".
    ''' </summary>
    Public Property Ref_Unit_CD() As String
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Unit_CD) Then
                m_Ref_Unit_CD = value
                Me.NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Unit_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Unit_CD = value
                Me.NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Unit_CD) AndAlso Not value.Equals(m_Ref_Unit_CD) Then
                ' Case counts here. "ea" over "EA" is a change under the ordinal comparison, so
                ' codes that differ only in case are stored exactly as given.
                m_Ref_Unit_CD = value
                Me.NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property

    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            Return m_Color_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Color_ID Is Nothing Then
                m_Color_ID = value
                Me.NotifyPropertyChanged("Color_ID")
            ElseIf Not m_Color_ID Is Nothing And value Is Nothing Then
                m_Color_ID = value
                Me.NotifyPropertyChanged("Color_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Color_ID Is Nothing AndAlso Not value.Equals(m_Color_ID) Then
                ' Example: the field holds 3 and 5 is assigned. Both have values and differ, so 5
                ' is stored and "Color_ID" raised.
                m_Color_ID = value
                Me.NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of Mfg_Type_CD and Mfg_Type_Name_TX. Assigning an ID raises only "Mfg_ID" and
    ''' leaves both texts as they were.
    ''' </summary>
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Mfg_ID Is Nothing Then
                ' Example: the field is Nothing and Nothing is assigned. The first two tests fail,
                ' and the third needs both sides to hold values, so nothing is stored or raised.
                m_Mfg_ID = value
                Me.NotifyPropertyChanged("Mfg_ID")
            ElseIf Not m_Mfg_ID Is Nothing And value Is Nothing Then
                m_Mfg_ID = value
                Me.NotifyPropertyChanged("Mfg_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Mfg_ID Is Nothing AndAlso Not value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = value
                Me.NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The vendor name is free text. No code here relates it to Mfg_ID or to any other ID field.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not value.Equals(m_Vendor_Name_TX) Then
                ' Example: "vendor a" over "Vendor A" is stored and notified, because the ordinal
                ' comparison counts a difference in case.
                m_Vendor_Name_TX = value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as text, so leading zeros and case both count. "007" over "7" is a change.
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = value
                Me.NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Item_CD = value
                Me.NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not value.Equals(m_Ref_Item_CD) Then
                m_Ref_Item_CD = value
                Me.NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The text is not checked as a URL or path. Any non-empty string is accepted.
    ''' </summary>
    Public Property Image_Url_TX() As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Image_Url_TX) Then
                ' Example: the field is Nothing and "img/1.png" is assigned. The first test
                ' passes, and the text is stored unmodified.
                m_Image_Url_TX = value
                Me.NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(m_Image_Url_TX) And String.IsNullOrEmpty(value) Then
                m_Image_Url_TX = value
                Me.NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Image_Url_TX) AndAlso Not value.Equals(m_Image_Url_TX) Then
                m_Image_Url_TX = value
                Me.NotifyPropertyChanged("Image_Url_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The flag is stored as text and compared case-sensitively, so "y" over "Y" is stored and
    ''' notified. The setter does not limit the value to Y or N; any non-empty text is accepted.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = value
                Me.NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(value) Then
                m_Tax_YN = value
                Me.NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not value.Equals(m_Tax_YN) Then
                m_Tax_YN = value
                Me.NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of Inventory_Qty_NR. No setter here rounds or rejects a fractional
    ''' quantity based on this flag.
    ''' </summary>
    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fract_YN) Then
                m_Fract_YN = value
                Me.NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(m_Fract_YN) And String.IsNullOrEmpty(value) Then
                m_Fract_YN = value
                Me.NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Fract_YN) AndAlso Not value.Equals(m_Fract_YN) Then
                m_Fract_YN = value
                Me.NotifyPropertyChanged("Fract_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of Reg_Price_NR. Setting the flag neither clears nor requires a price.
    ''' </summary>
    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = value
                Me.NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) And String.IsNullOrEmpty(value) Then
                m_Prompt_For_Price_YN = value
                Me.NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) AndAlso Not value.Equals(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = value
                Me.NotifyPropertyChanged("Prompt_For_Price_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No other setter reads this flag, so it has no effect on the stored price or amount.
    ''' </summary>
    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = value
                Me.NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(value) Then
                m_POS_Discountable_YN = value
                Me.NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_POS_Discountable_YN) AndAlso Not value.Equals(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = value
                Me.NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored apart from the tare fields and Force_Tare_YN. No setter in this class reads it.
    ''' </summary>
    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = value
                Me.NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(m_Variable_Weight_YN) And String.IsNullOrEmpty(value) Then
                m_Variable_Weight_YN = value
                Me.NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Variable_Weight_YN) AndAlso Not value.Equals(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = value
                Me.NotifyPropertyChanged("Variable_Weight_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: the field holds "Y" and "" is assigned. The second test passes, and "" is stored,
    ''' leaving an empty string rather than Nothing.
    ''' </summary>
    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = value
                Me.NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(value) Then
                m_Food_Stamps_YN = value
                Me.NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso Not value.Equals(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = value
                Me.NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: the field holds "" and Nothing is assigned. Both count as empty, so no test passes
    ''' and the field stays "".
    ''' </summary>
    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Rain_Check_YN) Then
                m_Rain_Check_YN = value
                Me.NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(m_Rain_Check_YN) And String.IsNullOrEmpty(value) Then
                m_Rain_Check_YN = value
                Me.NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Rain_Check_YN) AndAlso Not value.Equals(m_Rain_Check_YN) Then
                m_Rain_Check_YN = value
                Me.NotifyPropertyChanged("Rain_Check_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: the field holds "admin" and "Admin" is assigned. The ordinal comparison sees a
    ''' change, so "Admin" is stored and "Creat_BY" raised.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime equality compares ticks only and ignores Kind. Assigning the same tick count with a
    ''' different Kind counts as no change, so the old Kind is kept and nothing is notified.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If Not value Is Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Not m_Creat_DT Is Nothing And value Is Nothing Then
                m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Not value Is Nothing AndAlso Not m_Creat_DT Is Nothing AndAlso Not value.Equals(m_Creat_DT) Then
                ' A value one tick later than the stored time differs, so it is stored. The
                ' comparison does not round to seconds or to days.
                m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting Mod_BY does not touch Mod_DT. The two are assigned and notified separately.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No setter in this class updates this date when another field changes. It keeps its value
    ''' until it is assigned directly.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If Not value Is Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Not m_Mod_DT Is Nothing And value Is Nothing Then
                m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Not value Is Nothing AndAlso Not m_Mod_DT Is Nothing AndAlso Not value.Equals(m_Mod_DT) Then
                ' Example: 10:00 is stored and 10:00:00.5 is assigned. The ticks differ, so the
                ' new time is stored and notified.
                m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The active flag and Discontinued_YN are separate fields, and no setter ties one to the
    ''' other.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                ' Example: "Y" over "N" is stored and raises "Activ_YN". Discontinued_YN is
                ' neither changed nor raised.
                m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The code is held as text, so leading zeros are kept and compared: "0123" over "123" counts
    ''' as a change.
    ''' </summary>
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = value
                Me.NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(value) Then
                m_UPC_TX = value
                Me.NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not value.Equals(m_UPC_TX) Then
                ' Writes only m_UPC_TX. The UPC property's field is untouched, and "UPC" is not
                ' raised.
                m_UPC_TX = value
                Me.NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Color text and Color_ID are separate fields, and neither setter updates the other.
    ''' </summary>
    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color) Then
                m_Color = value
                Me.NotifyPropertyChanged("Color")
            ElseIf Not String.IsNullOrEmpty(m_Color) And String.IsNullOrEmpty(value) Then
                m_Color = value
                Me.NotifyPropertyChanged("Color")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Color) AndAlso Not value.Equals(m_Color) Then
                ' Example: "Red" over "Red " is a change and notifies, because no trimming is done
                ' before the ordinal comparison.
                m_Color = value
                Me.NotifyPropertyChanged("Color")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any non-empty text is accepted. No list of allowed types is checked here.
    ''' </summary>
    Public Property ItemType() As String
        Get
            Return m_ItemType
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ItemType) Then
                m_ItemType = value
                Me.NotifyPropertyChanged("ItemType")
            ElseIf Not String.IsNullOrEmpty(m_ItemType) And String.IsNullOrEmpty(value) Then
                m_ItemType = value
                Me.NotifyPropertyChanged("ItemType")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ItemType) AndAlso Not value.Equals(m_ItemType) Then
                m_ItemType = value
                Me.NotifyPropertyChanged("ItemType")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Dept text, Dept_ID and Dept_Num_ID are independent fields. Setting one leaves the others
    ''' as they were, so keeping them in step is up to the caller.
    ''' </summary>
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept) Then
                m_Dept = value
                Me.NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value) Then
                m_Dept = value
                Me.NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not value.Equals(m_Dept) Then
                ' Raises only "Dept". Dept_ID and Dept_Num_ID raise nothing when the text changes.
                m_Dept = value
                Me.NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The text is stored alone. Category_ID is neither looked up nor changed when it is set.
    ''' </summary>
    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category) Then
                m_Category = value
                Me.NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(value) Then
                m_Category = value
                Me.NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category) AndAlso Not value.Equals(m_Category) Then
                m_Category = value
                Me.NotifyPropertyChanged("Category")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not checked against Category. A sub-category text can be set while Category is empty.
    ''' </summary>
    Public Property Sub_Category() As String
        Get
            Return m_Sub_Category
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sub_Category) Then
                m_Sub_Category = value
                Me.NotifyPropertyChanged("Sub_Category")
            ElseIf Not String.IsNullOrEmpty(m_Sub_Category) And String.IsNullOrEmpty(value) Then
                m_Sub_Category = value
                Me.NotifyPropertyChanged("Sub_Category")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sub_Category) AndAlso Not value.Equals(m_Sub_Category) Then
                m_Sub_Category = value
                Me.NotifyPropertyChanged("Sub_Category")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal equality ignores trailing zeros. Assigning 2.50 over 2.5 counts as no change: the
    ''' stored value keeps the form 2.5 and no notification is raised. Anything that formats the
    ''' price from the stored value's scale sees the old scale.
    ''' </summary>
    Public Property Reg_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_Price_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Reg_Price_NR Is Nothing Then
                m_Reg_Price_NR = value
                Me.NotifyPropertyChanged("Reg_Price_NR")
            ElseIf Not m_Reg_Price_NR Is Nothing And value Is Nothing Then
                m_Reg_Price_NR = value
                Me.NotifyPropertyChanged("Reg_Price_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Reg_Price_NR Is Nothing AndAlso Not value.Equals(m_Reg_Price_NR) Then
                ' Example: 4.99 is stored and 5.00 is assigned. The values differ, so 5.00 is
                ' stored with its two-place scale.
                m_Reg_Price_NR = value
                Me.NotifyPropertyChanged("Reg_Price_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Zero is a value, not Nothing. Assigning 0 over Nothing is stored and notified, and assigning
    ''' Nothing over 0 clears the field.
    ''' </summary>
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Amnt_NR Is Nothing Then
                m_Amnt_NR = value
                Me.NotifyPropertyChanged("Amnt_NR")
            ElseIf Not m_Amnt_NR Is Nothing And value Is Nothing Then
                m_Amnt_NR = value
                Me.NotifyPropertyChanged("Amnt_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Amnt_NR Is Nothing AndAlso Not value.Equals(m_Amnt_NR) Then
                ' Example: 0 is stored and -1 is assigned. Both have values and differ, so -1 is
                ' stored, and no sign check is made.
                m_Amnt_NR = value
                Me.NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting this date raises only "PriceChange_DT". Neither Reg_Price_NR nor Amnt_NR is updated
    ''' by it.
    ''' </summary>
    Public Property PriceChange_DT() As Nullable(Of DateTime)
        Get
            Return m_PriceChange_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If Not value Is Nothing And m_PriceChange_DT Is Nothing Then
                m_PriceChange_DT = value
                Me.NotifyPropertyChanged("PriceChange_DT")
            ElseIf Not m_PriceChange_DT Is Nothing And value Is Nothing Then
                m_PriceChange_DT = value
                Me.NotifyPropertyChanged("PriceChange_DT")
            ElseIf Not value Is Nothing AndAlso Not m_PriceChange_DT Is Nothing AndAlso Not value.Equals(m_PriceChange_DT) Then
                m_PriceChange_DT = value
                Me.NotifyPropertyChanged("PriceChange_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The end date is not checked against PriceChange_DT. Either one may be Nothing, and an end
    ''' date earlier than the change date is stored as given.
    ''' </summary>
    Public Property PriceEnd_DT() As Nullable(Of DateTime)
        Get
            Return m_PriceEnd_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If Not value Is Nothing And m_PriceEnd_DT Is Nothing Then
                m_PriceEnd_DT = value
                Me.NotifyPropertyChanged("PriceEnd_DT")
            ElseIf Not m_PriceEnd_DT Is Nothing And value Is Nothing Then
                m_PriceEnd_DT = value
                Me.NotifyPropertyChanged("PriceEnd_DT")
            ElseIf Not value Is Nothing AndAlso Not m_PriceEnd_DT Is Nothing AndAlso Not value.Equals(m_PriceEnd_DT) Then
                m_PriceEnd_DT = value
                Me.NotifyPropertyChanged("PriceEnd_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Free text compared ordinally. No code here links it to any ID field.
    ''' </summary>
    Public Property Mix_Name_TX() As String
        Get
            Return m_Mix_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mix_Name_TX) Then
                m_Mix_Name_TX = value
                Me.NotifyPropertyChanged("Mix_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Mix_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Mix_Name_TX = value
                Me.NotifyPropertyChanged("Mix_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mix_Name_TX) AndAlso Not value.Equals(m_Mix_Name_TX) Then
                m_Mix_Name_TX = value
                Me.NotifyPropertyChanged("Mix_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as text, so leading zeros survive: "012345" and "12345" are different values and
    ''' replacing one with the other notifies.
    ''' </summary>
    Public Property UPC() As String
        Get
            Return m_UPC
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC) Then
                m_UPC = value
                Me.NotifyPropertyChanged("UPC")
            ElseIf Not String.IsNullOrEmpty(m_UPC) And String.IsNullOrEmpty(value) Then
                m_UPC = value
                Me.NotifyPropertyChanged("UPC")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC) AndAlso Not value.Equals(m_UPC) Then
                ' Writes only m_UPC. UPC_TX keeps its value, and "UPC_TX" is not raised.
                m_UPC = value
                Me.NotifyPropertyChanged("UPC")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Writes only m_PLU. PLU_TX is a separate field with its own notification and is never kept in
    ''' step with this one.
    ''' </summary>
    Public Property PLU() As String
        Get
            Return m_PLU
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_PLU) Then
                m_PLU = value
                Me.NotifyPropertyChanged("PLU")
            ElseIf Not String.IsNullOrEmpty(m_PLU) And String.IsNullOrEmpty(value) Then
                m_PLU = value
                Me.NotifyPropertyChanged("PLU")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PLU) AndAlso Not value.Equals(m_PLU) Then
                ' Example: "00412" over "412" is stored and notified, because text keeps its
                ' leading zeros.
                m_PLU = value
                Me.NotifyPropertyChanged("PLU")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set like any other text field. Nothing here generates it from other values.
    ''' </summary>
    Public Property AutoSku() As String
        Get
            Return m_AutoSku
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_AutoSku) Then
                m_AutoSku = value
                Me.NotifyPropertyChanged("AutoSku")
            ElseIf Not String.IsNullOrEmpty(m_AutoSku) And String.IsNullOrEmpty(value) Then
                m_AutoSku = value
                Me.NotifyPropertyChanged("AutoSku")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_AutoSku) AndAlso Not value.Equals(m_AutoSku) Then
                m_AutoSku = value
                Me.NotifyPropertyChanged("AutoSku")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of the Custom text. Assigning the ID raises only "Ref_Custom_ID" and leaves
    ''' Custom as it was.
    ''' </summary>
    Public Property Ref_Custom_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Ref_Custom_ID Is Nothing Then
                m_Ref_Custom_ID = value
                Me.NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf Not m_Ref_Custom_ID Is Nothing And value Is Nothing Then
                m_Ref_Custom_ID = value
                Me.NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Ref_Custom_ID Is Nothing AndAlso Not value.Equals(m_Ref_Custom_ID) Then
                m_Ref_Custom_ID = value
                Me.NotifyPropertyChanged("Ref_Custom_ID")
            End If
        End Set
    End Property

    Public Property Custom() As String
        Get
            Return m_Custom
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Custom) Then
                m_Custom = value
                Me.NotifyPropertyChanged("Custom")
            ElseIf Not String.IsNullOrEmpty(m_Custom) And String.IsNullOrEmpty(value) Then
                m_Custom = value
                Me.NotifyPropertyChanged("Custom")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Custom) AndAlso Not value.Equals(m_Custom) Then
                m_Custom = value
                Me.NotifyPropertyChanged("Custom")
            End If
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                m_Unit_Name_TX = value
                Me.NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Unit_Name_TX = value
                Me.NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not value.Equals(m_Unit_Name_TX) Then
                m_Unit_Name_TX = value
                Me.NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The type name text is set on its own. Between assigning the name and assigning Mfg_Type_CD,
    ''' the two may describe different types.
    ''' </summary>
    Public Property Mfg_Type_Name_TX() As String
        Get
            Return m_Mfg_Type_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mfg_Type_Name_TX) Then
                m_Mfg_Type_Name_TX = value
                Me.NotifyPropertyChanged("Mfg_Type_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Mfg_Type_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Mfg_Type_Name_TX = value
                Me.NotifyPropertyChanged("Mfg_Type_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mfg_Type_Name_TX) AndAlso Not value.Equals(m_Mfg_Type_Name_TX) Then
                m_Mfg_Type_Name_TX = value
                Me.NotifyPropertyChanged("Mfg_Type_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The code is compared case-sensitively as text. Setting it does not refresh Mfg_Type_Name_TX.
    ''' </summary>
    Public Property Mfg_Type_CD() As String
        Get
            Return m_Mfg_Type_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mfg_Type_CD) Then
                m_Mfg_Type_CD = value
                Me.NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf Not String.IsNullOrEmpty(m_Mfg_Type_CD) And String.IsNullOrEmpty(value) Then
                m_Mfg_Type_CD = value
                Me.NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mfg_Type_CD) AndAlso Not value.Equals(m_Mfg_Type_CD) Then
                m_Mfg_Type_CD = value
                Me.NotifyPropertyChanged("Mfg_Type_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The deposit ID and Deposit_Item_Name_TX are set separately, and neither setter looks up or
    ''' clears the other.
    ''' </summary>
    Public Property Deposit_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Deposit_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Deposit_Item_ID Is Nothing Then
                m_Deposit_Item_ID = value
                Me.NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf Not m_Deposit_Item_ID Is Nothing And value Is Nothing Then
                m_Deposit_Item_ID = value
                Me.NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Deposit_Item_ID Is Nothing AndAlso Not value.Equals(m_Deposit_Item_ID) Then
                ' Example: 21 is stored and 22 is assigned. The new ID is stored and notified,
                ' while Deposit_Item_Name_TX still holds the old name.
                m_Deposit_Item_ID = value
                Me.NotifyPropertyChanged("Deposit_Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The three tax ID slots are independent. Setting one does not touch the other two, and any of
    ''' them may be Nothing.
    ''' </summary>
    Public Property Tax1_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax1_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Tax1_ID Is Nothing Then
                m_Tax1_ID = value
                Me.NotifyPropertyChanged("Tax1_ID")
            ElseIf Not m_Tax1_ID Is Nothing And value Is Nothing Then
                m_Tax1_ID = value
                Me.NotifyPropertyChanged("Tax1_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Tax1_ID Is Nothing AndAlso Not value.Equals(m_Tax1_ID) Then
                m_Tax1_ID = value
                Me.NotifyPropertyChanged("Tax1_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Can hold a value while Tax1_ID is Nothing. The slots are not required to fill in order.
    ''' </summary>
    Public Property Tax2_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax2_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Tax2_ID Is Nothing Then
                m_Tax2_ID = value
                Me.NotifyPropertyChanged("Tax2_ID")
            ElseIf Not m_Tax2_ID Is Nothing And value Is Nothing Then
                m_Tax2_ID = value
                Me.NotifyPropertyChanged("Tax2_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Tax2_ID Is Nothing AndAlso Not value.Equals(m_Tax2_ID) Then
                m_Tax2_ID = value
                Me.NotifyPropertyChanged("Tax2_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: Tax3_ID is set to 5 while Tax1_ID and Tax2_ID are also 5. Nothing stops the same ID
    ''' from appearing in more than one slot.
    ''' </summary>
    Public Property Tax3_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax3_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Tax3_ID Is Nothing Then
                m_Tax3_ID = value
                Me.NotifyPropertyChanged("Tax3_ID")
            ElseIf Not m_Tax3_ID Is Nothing And value Is Nothing Then
                m_Tax3_ID = value
                Me.NotifyPropertyChanged("Tax3_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Tax3_ID Is Nothing AndAlso Not value.Equals(m_Tax3_ID) Then
                m_Tax3_ID = value
                Me.NotifyPropertyChanged("Tax3_ID")
            End If
        End Set
    End Property

    Public Property Deposit_Item_Name_TX() As String
        Get
            Return m_Deposit_Item_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Deposit_Item_Name_TX) Then
                m_Deposit_Item_Name_TX = value
                Me.NotifyPropertyChanged("Deposit_Item_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Deposit_Item_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Deposit_Item_Name_TX = value
                Me.NotifyPropertyChanged("Deposit_Item_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Deposit_Item_Name_TX) AndAlso Not value.Equals(m_Deposit_Item_Name_TX) Then
                m_Deposit_Item_Name_TX = value
                Me.NotifyPropertyChanged("Deposit_Item_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No range or sign check is applied, so a negative quantity is stored as given.
    ''' </summary>
    Public Property Inventory_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Inventory_Qty_NR Is Nothing Then
                m_Inventory_Qty_NR = value
                Me.NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf Not m_Inventory_Qty_NR Is Nothing And value Is Nothing Then
                m_Inventory_Qty_NR = value
                Me.NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Inventory_Qty_NR Is Nothing AndAlso Not value.Equals(m_Inventory_Qty_NR) Then
                ' Example: 12.5 over 12 is stored. Fractional quantities are accepted whatever
                ' Fract_YN holds.
                m_Inventory_Qty_NR = value
                Me.NotifyPropertyChanged("Inventory_Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No code here recomputes this value from costs or prices. It holds only what is assigned.
    ''' </summary>
    Public Property Average_Margin_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Average_Margin_Cost_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Average_Margin_Cost_NR Is Nothing Then
                m_Average_Margin_Cost_NR = value
                Me.NotifyPropertyChanged("Average_Margin_Cost_NR")
            ElseIf Not m_Average_Margin_Cost_NR Is Nothing And value Is Nothing Then
                m_Average_Margin_Cost_NR = value
                Me.NotifyPropertyChanged("Average_Margin_Cost_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Average_Margin_Cost_NR Is Nothing AndAlso Not value.Equals(m_Average_Margin_Cost_NR) Then
                m_Average_Margin_Cost_NR = value
                Me.NotifyPropertyChanged("Average_Margin_Cost_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of Average_Margin_Cost_NR. Setting one raises only its own name.
    ''' </summary>
    Public Property Catalog_Margin_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Catalog_Margin_Cost_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Catalog_Margin_Cost_NR Is Nothing Then
                m_Catalog_Margin_Cost_NR = value
                Me.NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            ElseIf Not m_Catalog_Margin_Cost_NR Is Nothing And value Is Nothing Then
                m_Catalog_Margin_Cost_NR = value
                Me.NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Catalog_Margin_Cost_NR Is Nothing AndAlso Not value.Equals(m_Catalog_Margin_Cost_NR) Then
                m_Catalog_Margin_Cost_NR = value
                Me.NotifyPropertyChanged("Catalog_Margin_Cost_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: "Y" is stored and "" is assigned. The second test stores "", not Nothing, and
    ''' raises "Discontinued_YN".
    ''' </summary>
    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
                m_Discontinued_YN = value
                Me.NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(value) Then
                m_Discontinued_YN = value
                Me.NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Discontinued_YN) AndAlso Not value.Equals(m_Discontinued_YN) Then
                m_Discontinued_YN = value
                Me.NotifyPropertyChanged("Discontinued_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The flag is stored text only. No setter reads it before accepting Scale_Desc_TX, PLU_TX or
    ''' the tare values.
    ''' </summary>
    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = value
                Me.NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(value) Then
                m_TransmitToScale_YN = value
                Me.NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_TransmitToScale_YN) AndAlso Not value.Equals(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = value
                Me.NotifyPropertyChanged("TransmitToScale_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No quantity is computed when this flag is set. Inventory_Qty_NR and the prices are left as
    ''' they were.
    ''' </summary>
    Public Property CalculateQtyFromPrice_YN() As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) Then
                m_CalculateQtyFromPrice_YN = value
                Me.NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) And String.IsNullOrEmpty(value) Then
                m_CalculateQtyFromPrice_YN = value
                Me.NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) AndAlso Not value.Equals(m_CalculateQtyFromPrice_YN) Then
                m_CalculateQtyFromPrice_YN = value
                Me.NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored without reading PriceChange_DT, PriceEnd_DT or Amnt_NR.
    ''' </summary>
    Public Property SendSpecialPrices_YN() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SendSpecialPrices_YN) Then
                m_SendSpecialPrices_YN = value
                Me.NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) And String.IsNullOrEmpty(value) Then
                m_SendSpecialPrices_YN = value
                Me.NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) AndAlso Not value.Equals(m_SendSpecialPrices_YN) Then
                m_SendSpecialPrices_YN = value
                Me.NotifyPropertyChanged("SendSpecialPrices_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Separate from PLU. Assigning either one leaves the other unchanged.
    ''' </summary>
    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_PLU_TX) Then
                m_PLU_TX = value
                Me.NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(value) Then
                m_PLU_TX = value
                Me.NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) AndAlso Not value.Equals(m_PLU_TX) Then
                m_PLU_TX = value
                Me.NotifyPropertyChanged("PLU_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No getter reads this flag. Desc_TX and Scale_Desc_TX return their own fields whatever it
    ''' holds.
    ''' </summary>
    Public Property Override_Desc_YN() As String
        Get
            Return m_Override_Desc_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Override_Desc_YN) Then
                m_Override_Desc_YN = value
                Me.NotifyPropertyChanged("Override_Desc_YN")
            ElseIf Not String.IsNullOrEmpty(m_Override_Desc_YN) And String.IsNullOrEmpty(value) Then
                m_Override_Desc_YN = value
                Me.NotifyPropertyChanged("Override_Desc_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Override_Desc_YN) AndAlso Not value.Equals(m_Override_Desc_YN) Then
                m_Override_Desc_YN = value
                Me.NotifyPropertyChanged("Override_Desc_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: "Ham" over "ham" is stored. The change raises only "Scale_Desc_TX", not "Desc_TX".
    ''' </summary>
    Public Property Scale_Desc_TX() As String
        Get
            Return m_Scale_Desc_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Scale_Desc_TX) Then
                m_Scale_Desc_TX = value
                Me.NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Scale_Desc_TX) And String.IsNullOrEmpty(value) Then
                m_Scale_Desc_TX = value
                Me.NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Scale_Desc_TX) AndAlso Not value.Equals(m_Scale_Desc_TX) Then
                m_Scale_Desc_TX = value
                Me.NotifyPropertyChanged("Scale_Desc_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Compared by numeric value, so 0.10 over 0.1 raises nothing. Unwrapped_Tare_Wght_NR, the
    ''' unwrapped counterpart, compares as text instead.
    ''' </summary>
    Public Property Wrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_Wrapped_Tare_Wght_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Wrapped_Tare_Wght_NR Is Nothing Then
                m_Wrapped_Tare_Wght_NR = value
                Me.NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf Not m_Wrapped_Tare_Wght_NR Is Nothing And value Is Nothing Then
                m_Wrapped_Tare_Wght_NR = value
                Me.NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Wrapped_Tare_Wght_NR Is Nothing AndAlso Not value.Equals(m_Wrapped_Tare_Wght_NR) Then
                ' Example: 0.25 over 0.2 differ as numbers, so 0.25 is stored and notified.
                m_Wrapped_Tare_Wght_NR = value
                Me.NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Compared as ordinal text, so "0.10" over "0.1" is stored and notified, and so is " 0.1" with
    ''' a leading space. No check is made that the text is a number.
    ''' </summary>
    Public Property Unwrapped_Tare_Wght_NR() As String
        Get
            Return m_Unwrapped_Tare_Wght_NR
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unwrapped_Tare_Wght_NR) Then
                m_Unwrapped_Tare_Wght_NR = value
                Me.NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf Not String.IsNullOrEmpty(m_Unwrapped_Tare_Wght_NR) And String.IsNullOrEmpty(value) Then
                m_Unwrapped_Tare_Wght_NR = value
                Me.NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Unwrapped_Tare_Wght_NR) AndAlso Not value.Equals(m_Unwrapped_Tare_Wght_NR) Then
                m_Unwrapped_Tare_Wght_NR = value
                Me.NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Separate from Store_Ingredients_TX. Each field has its own setter and notification name.
    ''' </summary>
    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ingredients_TX) Then
                m_Ingredients_TX = value
                Me.NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(value) Then
                m_Ingredients_TX = value
                Me.NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ingredients_TX) AndAlso Not value.Equals(m_Ingredients_TX) Then
                ' Long texts are compared in full, so a difference in only the last character
                ' still counts as a change.
                m_Ingredients_TX = value
                Me.NotifyPropertyChanged("Ingredients_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The ingredients ID and Ingredients_TX are independent fields; setting the ID does not load
    ''' or clear the text.
    ''' </summary>
    Public Property Ingredients_ID() As Nullable(Of Decimal)
        Get
            Return m_Ingredients_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Ingredients_ID Is Nothing Then
                m_Ingredients_ID = value
                Me.NotifyPropertyChanged("Ingredients_ID")
            ElseIf Not m_Ingredients_ID Is Nothing And value Is Nothing Then
                m_Ingredients_ID = value
                Me.NotifyPropertyChanged("Ingredients_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Ingredients_ID Is Nothing AndAlso Not value.Equals(m_Ingredients_ID) Then
                m_Ingredients_ID = value
                Me.NotifyPropertyChanged("Ingredients_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as text, so "7" and "7 days" differ. No number is parsed from it.
    ''' </summary>
    Public Property Shelf_Life_TX() As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Shelf_Life_TX) Then
                m_Shelf_Life_TX = value
                Me.NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf Not String.IsNullOrEmpty(m_Shelf_Life_TX) And String.IsNullOrEmpty(value) Then
                m_Shelf_Life_TX = value
                Me.NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Shelf_Life_TX) AndAlso Not value.Equals(m_Shelf_Life_TX) Then
                m_Shelf_Life_TX = value
                Me.NotifyPropertyChanged("Shelf_Life_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of Shelf_Life_TX. No setter compares the two.
    ''' </summary>
    Public Property Product_Life_TX() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Product_Life_TX) Then
                m_Product_Life_TX = value
                Me.NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not String.IsNullOrEmpty(m_Product_Life_TX) And String.IsNullOrEmpty(value) Then
                m_Product_Life_TX = value
                Me.NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Product_Life_TX) AndAlso Not value.Equals(m_Product_Life_TX) Then
                m_Product_Life_TX = value
                Me.NotifyPropertyChanged("Product_Life_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: 100 over 100.0 compares equal as Decimal, so nothing is stored or raised.
    ''' </summary>
    Public Property Dept_Num_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_Num_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Dept_Num_ID Is Nothing Then
                m_Dept_Num_ID = value
                Me.NotifyPropertyChanged("Dept_Num_ID")
            ElseIf Not m_Dept_Num_ID Is Nothing And value Is Nothing Then
                m_Dept_Num_ID = value
                Me.NotifyPropertyChanged("Dept_Num_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Dept_Num_ID Is Nothing AndAlso Not value.Equals(m_Dept_Num_ID) Then
                m_Dept_Num_ID = value
                Me.NotifyPropertyChanged("Dept_Num_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No range or sign check is applied; any Decimal is stored.
    ''' </summary>
    Public Property Target_Margin_NR() As Nullable(Of Decimal)
        Get
            Return m_Target_Margin_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Target_Margin_NR Is Nothing Then
                m_Target_Margin_NR = value
                Me.NotifyPropertyChanged("Target_Margin_NR")
            ElseIf Not m_Target_Margin_NR Is Nothing And value Is Nothing Then
                m_Target_Margin_NR = value
                Me.NotifyPropertyChanged("Target_Margin_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Target_Margin_NR Is Nothing AndAlso Not value.Equals(m_Target_Margin_NR) Then
                ' Example: 0.3 over 30 differ as numbers, so 0.3 is stored. The setter does not
                ' treat either value as a percentage.
                m_Target_Margin_NR = value
                Me.NotifyPropertyChanged("Target_Margin_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored without regard to No_Ingredients_Overwrite_YN, because that flag is not read by any
    ''' setter.
    ''' </summary>
    Public Property Store_Ingredients_TX() As String
        Get
            Return m_Store_Ingredients_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Store_Ingredients_TX) Then
                m_Store_Ingredients_TX = value
                Me.NotifyPropertyChanged("Store_Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(m_Store_Ingredients_TX) And String.IsNullOrEmpty(value) Then
                m_Store_Ingredients_TX = value
                Me.NotifyPropertyChanged("Store_Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Store_Ingredients_TX) AndAlso Not value.Equals(m_Store_Ingredients_TX) Then
                m_Store_Ingredients_TX = value
                Me.NotifyPropertyChanged("Store_Ingredients_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Separate from Name_TX. Setting it neither copies into nor clears the item name.
    ''' </summary>
    Public Property Store_Name_TX() As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Store_Name_TX) Then
                m_Store_Name_TX = value
                Me.NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Store_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Store_Name_TX = value
                Me.NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Store_Name_TX) AndAlso Not value.Equals(m_Store_Name_TX) Then
                m_Store_Name_TX = value
                Me.NotifyPropertyChanged("Store_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: "Y" is stored and "N" is assigned. They differ, so "N" is stored and notified, and
    ''' the name fields are untouched.
    ''' </summary>
    Public Property No_Name_Overwrite_YN() As String
        Get
            Return m_No_Name_Overwrite_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_No_Name_Overwrite_YN) Then
                m_No_Name_Overwrite_YN = value
                Me.NotifyPropertyChanged("No_Name_Overwrite_YN")
            ElseIf Not String.IsNullOrEmpty(m_No_Name_Overwrite_YN) And String.IsNullOrEmpty(value) Then
                m_No_Name_Overwrite_YN = value
                Me.NotifyPropertyChanged("No_Name_Overwrite_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_No_Name_Overwrite_YN) AndAlso Not value.Equals(m_No_Name_Overwrite_YN) Then
                m_No_Name_Overwrite_YN = value
                Me.NotifyPropertyChanged("No_Name_Overwrite_YN")
            End If
        End Set
    End Property

    Public Property No_Ingredients_Overwrite_YN() As String
        Get
            Return m_No_Ingredients_Overwrite_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) Then
                m_No_Ingredients_Overwrite_YN = value
                Me.NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            ElseIf Not String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) And String.IsNullOrEmpty(value) Then
                m_No_Ingredients_Overwrite_YN = value
                Me.NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) AndAlso Not value.Equals(m_No_Ingredients_Overwrite_YN) Then
                m_No_Ingredients_Overwrite_YN = value
                Me.NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as plain text. No format names are validated here.
    ''' </summary>
    Public Property Label_Format_TX() As String
        Get
            Return m_Label_Format_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Label_Format_TX) Then
                m_Label_Format_TX = value
                Me.NotifyPropertyChanged("Label_Format_TX")
            ElseIf Not String.IsNullOrEmpty(m_Label_Format_TX) And String.IsNullOrEmpty(value) Then
                m_Label_Format_TX = value
                Me.NotifyPropertyChanged("Label_Format_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Label_Format_TX) AndAlso Not value.Equals(m_Label_Format_TX) Then
                m_Label_Format_TX = value
                Me.NotifyPropertyChanged("Label_Format_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No tare value is read or changed when this flag is set.
    ''' </summary>
    Public Property Force_Tare_YN() As String
        Get
            Return m_Force_Tare_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Force_Tare_YN) Then
                m_Force_Tare_YN = value
                Me.NotifyPropertyChanged("Force_Tare_YN")
            ElseIf Not String.IsNullOrEmpty(m_Force_Tare_YN) And String.IsNullOrEmpty(value) Then
                m_Force_Tare_YN = value
                Me.NotifyPropertyChanged("Force_Tare_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Force_Tare_YN) AndAlso Not value.Equals(m_Force_Tare_YN) Then
                m_Force_Tare_YN = value
                Me.NotifyPropertyChanged("Force_Tare_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Free text, tied neither to Category nor to Dept nor to any ID.
    ''' </summary>
    Public Property Product_Group_TX() As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Product_Group_TX) Then
                m_Product_Group_TX = value
                Me.NotifyPropertyChanged("Product_Group_TX")
            ElseIf Not String.IsNullOrEmpty(m_Product_Group_TX) And String.IsNullOrEmpty(value) Then
                m_Product_Group_TX = value
                Me.NotifyPropertyChanged("Product_Group_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Product_Group_TX) AndAlso Not value.Equals(m_Product_Group_TX) Then
                m_Product_Group_TX = value
                Me.NotifyPropertyChanged("Product_Group_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only stored. No cost field changes when it is set.
    ''' </summary>
    Public Property Update_Base_Case_Costs_YN() As String
        Get
            Return m_Update_Base_Case_Costs_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) Then
                m_Update_Base_Case_Costs_YN = value
                Me.NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            ElseIf Not String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) And String.IsNullOrEmpty(value) Then
                m_Update_Base_Case_Costs_YN = value
                Me.NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) AndAlso Not value.Equals(m_Update_Base_Case_Costs_YN) Then
                m_Update_Base_Case_Costs_YN = value
                Me.NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting it recalculates nothing, so the margin-cost fields keep their values.
    ''' </summary>
    Public Property Auto_Update_Cost_YN() As String
        Get
            Return m_Auto_Update_Cost_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Auto_Update_Cost_YN) Then
                m_Auto_Update_Cost_YN = value
                Me.NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf Not String.IsNullOrEmpty(m_Auto_Update_Cost_YN) And String.IsNullOrEmpty(value) Then
                m_Auto_Update_Cost_YN = value
                Me.NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Auto_Update_Cost_YN) AndAlso Not value.Equals(m_Auto_Update_Cost_YN) Then
                m_Auto_Update_Cost_YN = value
                Me.NotifyPropertyChanged("Auto_Update_Cost_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of Ref_Web_Category_ID. Clearing this flag does not clear the web category.
    ''' </summary>
    Public Property Web_Item_YN() As String
        Get
            Return m_Web_Item_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_Item_YN) Then
                m_Web_Item_YN = value
                Me.NotifyPropertyChanged("Web_Item_YN")
            ElseIf Not String.IsNullOrEmpty(m_Web_Item_YN) And String.IsNullOrEmpty(value) Then
                m_Web_Item_YN = value
                Me.NotifyPropertyChanged("Web_Item_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_Item_YN) AndAlso Not value.Equals(m_Web_Item_YN) Then
                m_Web_Item_YN = value
                Me.NotifyPropertyChanged("Web_Item_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: 9 is stored and Nothing is assigned. The second test clears the field and raises
    ''' "Ref_Web_Category_ID".
    ''' </summary>
    Public Property Ref_Web_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Web_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If Not value Is Nothing And m_Ref_Web_Category_ID Is Nothing Then
                m_Ref_Web_Category_ID = value
                Me.NotifyPropertyChanged("Ref_Web_Category_ID")
            ElseIf Not m_Ref_Web_Category_ID Is Nothing And value Is Nothing Then
                m_Ref_Web_Category_ID = value
                Me.NotifyPropertyChanged("Ref_Web_Category_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Ref_Web_Category_ID Is Nothing AndAlso Not value.Equals(m_Ref_Web_Category_ID) Then
                m_Ref_Web_Category_ID = value
                Me.NotifyPropertyChanged("Ref_Web_Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of Desc_TX. Setting it neither requires nor clears a description.
    ''' </summary>
    Public Property Prompt_For_Description_YN() As String
        Get
            Return m_Prompt_For_Description_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Prompt_For_Description_YN) Then
                m_Prompt_For_Description_YN = value
                Me.NotifyPropertyChanged("Prompt_For_Description_YN")
            ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Description_YN) And String.IsNullOrEmpty(value) Then
                m_Prompt_For_Description_YN = value
                Me.NotifyPropertyChanged("Prompt_For_Description_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Description_YN) AndAlso Not value.Equals(m_Prompt_For_Description_YN) Then
                m_Prompt_For_Description_YN = value
                Me.NotifyPropertyChanged("Prompt_For_Description_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the baseline from the last AcceptChanges. They never raise
    ''' notifications, because only AcceptChanges writes their fields and it bypasses the setters.
    ''' Comparing an Original* value with its live property shows whether that field changed since
    ''' the last accept. For strings, Nothing and "" differ under such a comparison even though the
    ''' setters treat them as equal.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            ' Reads the baseline, not the live ID. PkId keeps following Item_ID, so after Item_ID
            ' changes the two disagree until the next accept.
            Return m_OrgItem_ID
        End Get
    End Property

    ''' <summary>
    ''' Example: Name_TX "A" is accepted and then set to "B". This returns "A" until AcceptChanges
    ''' runs again.
    ''' </summary>
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDesc_TX() As String
        Get
            Return m_OrgDesc_TX
        End Get
    End Property

    ''' <summary>
    ''' Nothing here may mean that the department ID was Nothing at the last accept, or that no
    ''' accept has happened yet. The property alone cannot tell the two apart.
    ''' </summary>
    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Unit_CD() As String
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property

    Public ReadOnly Property OriginalColor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgColor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property

    Public ReadOnly Property OriginalImage_Url_TX() As String
        Get
            Return m_OrgImage_Url_TX
        End Get
    End Property

    ''' <summary>
    ''' Case counts against Tax_YN. A baseline "Y" and a live "y" differ under ordinal comparison.
    ''' </summary>
    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property

    Public ReadOnly Property OriginalFract_YN() As String
        Get
            Return m_OrgFract_YN
        End Get
    End Property

    Public ReadOnly Property OriginalPrompt_For_Price_YN() As String
        Get
            Return m_OrgPrompt_For_Price_YN
        End Get
    End Property

    Public ReadOnly Property OriginalPOS_Discountable_YN() As String
        Get
            Return m_OrgPOS_Discountable_YN
        End Get
    End Property

    Public ReadOnly Property OriginalVariable_Weight_YN() As String
        Get
            Return m_OrgVariable_Weight_YN
        End Get
    End Property

    Public ReadOnly Property OriginalFood_Stamps_YN() As String
        Get
            Return m_OrgFood_Stamps_YN
        End Get
    End Property

    Public ReadOnly Property OriginalRain_Check_YN() As String
        Get
            Return m_OrgRain_Check_YN
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    ''' <summary>
    ''' Keeps the Kind the value had at accept time, though DateTime equality against the live value
    ''' still ignores Kind.
    ''' </summary>
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' Baseline of the UPC_TX field. OriginalUPC tracks the other UPC field, so each can show a
    ''' change without the other.
    ''' </summary>
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property

    Public ReadOnly Property OriginalColor() As String
        Get
            Return m_OrgColor
        End Get
    End Property

    Public ReadOnly Property OriginalItemType() As String
        Get
            Return m_OrgItemType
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

    Public ReadOnly Property OriginalSub_Category() As String
        Get
            Return m_OrgSub_Category
        End Get
    End Property

    ''' <summary>
    ''' The baseline keeps its scale. A 2.50 here and a live 2.5 are equal as Decimals but format
    ''' differently.
    ''' </summary>
    Public ReadOnly Property OriginalReg_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgReg_Price_NR
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    ''' <summary>
    ''' Before the first accept this is Nothing even when the live date is set, so comparing it with
    ''' PriceChange_DT shows a difference for every date that is set.
    ''' </summary>
    Public ReadOnly Property OriginalPriceChange_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgPriceChange_DT
        End Get
    End Property

    Public ReadOnly Property OriginalPriceEnd_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgPriceEnd_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMix_Name_TX() As String
        Get
            Return m_OrgMix_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Example: UPC "012" is accepted, then UPC is set to "12". This returns "012", and a string
    ''' comparison with UPC reports a change.
    ''' </summary>
    Public ReadOnly Property OriginalUPC() As String
        Get
            Return m_OrgUPC
        End Get
    End Property

    Public ReadOnly Property OriginalPLU() As String
        Get
            Return m_OrgPLU
        End Get
    End Property

    Public ReadOnly Property OriginalAutoSku() As String
        Get
            Return m_OrgAutoSku
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Custom_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Custom_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCustom() As String
        Get
            Return m_OrgCustom
        End Get
    End Property

    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_Type_Name_TX() As String
        Get
            Return m_OrgMfg_Type_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_Type_CD() As String
        Get
            Return m_OrgMfg_Type_CD
        End Get
    End Property

    Public ReadOnly Property OriginalDeposit_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDeposit_Item_ID
        End Get
    End Property

    ''' <summary>
    ''' Each tax slot has its own baseline, so a change in one slot shows only when that slot is
    ''' compared.
    ''' </summary>
    Public ReadOnly Property OriginalTax1_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax1_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax2_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax2_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax3_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax3_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDeposit_Item_Name_TX() As String
        Get
            Return m_OrgDeposit_Item_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Example: quantity 10 is accepted, then set to 7. This returns 10, and 10 minus 7 gives the
    ''' change since the accept.
    ''' </summary>
    Public ReadOnly Property OriginalInventory_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalAverage_Margin_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgAverage_Margin_Cost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCatalog_Margin_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCatalog_Margin_Cost_NR
        End Get
    End Property

    ''' <summary>
    ''' Example: "N" is accepted, then Discontinued_YN is set to "Y". This still returns "N" until
    ''' the next accept.
    ''' </summary>
    Public ReadOnly Property OriginalDiscontinued_YN() As String
        Get
            Return m_OrgDiscontinued_YN
        End Get
    End Property

    Public ReadOnly Property OriginalTransmitToScale_YN() As String
        Get
            Return m_OrgTransmitToScale_YN
        End Get
    End Property

    Public ReadOnly Property OriginalCalculateQtyFromPrice_YN() As String
        Get
            Return m_OrgCalculateQtyFromPrice_YN
        End Get
    End Property

    Public ReadOnly Property OriginalSendSpecialPrices_YN() As String
        Get
            Return m_OrgSendSpecialPrices_YN
        End Get
    End Property

    Public ReadOnly Property OriginalPLU_TX() As String
        Get
            Return m_OrgPLU_TX
        End Get
    End Property

    Public ReadOnly Property OriginalOverride_Desc_YN() As String
        Get
            Return m_OrgOverride_Desc_YN
        End Get
    End Property

    Public ReadOnly Property OriginalScale_Desc_TX() As String
        Get
            Return m_OrgScale_Desc_TX
        End Get
    End Property

    ''' <summary>
    ''' A baseline of 0.1 and a live 0.10 compare equal as Decimals.
    ''' </summary>
    Public ReadOnly Property OriginalWrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgWrapped_Tare_Wght_NR
        End Get
    End Property

    ''' <summary>
    ''' Text baseline, so "0.1" here and a live "0.10" are unequal strings.
    ''' </summary>
    Public ReadOnly Property OriginalUnwrapped_Tare_Wght_NR() As String
        Get
            Return m_OrgUnwrapped_Tare_Wght_NR
        End Get
    End Property

    Public ReadOnly Property OriginalIngredients_TX() As String
        Get
            Return m_OrgIngredients_TX
        End Get
    End Property

    Public ReadOnly Property OriginalIngredients_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgIngredients_ID
        End Get
    End Property

    Public ReadOnly Property OriginalShelf_Life_TX() As String
        Get
            Return m_OrgShelf_Life_TX
        End Get
    End Property

    Public ReadOnly Property OriginalProduct_Life_TX() As String
        Get
            Return m_OrgProduct_Life_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDept_Num_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_Num_ID
        End Get
    End Property

    ''' <summary>
    ''' Example: 0.25 is accepted, then 0.30 is set. This returns 0.25, and the difference of 0.05
    ''' is the change since the accept.
    ''' </summary>
    Public ReadOnly Property OriginalTarget_Margin_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgTarget_Margin_NR
        End Get
    End Property

    Public ReadOnly Property OriginalStore_Ingredients_TX() As String
        Get
            Return m_OrgStore_Ingredients_TX
        End Get
    End Property

    Public ReadOnly Property OriginalStore_Name_TX() As String
        Get
            Return m_OrgStore_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalNo_Name_Overwrite_YN() As String
        Get
            Return m_OrgNo_Name_Overwrite_YN
        End Get
    End Property

    Public ReadOnly Property OriginalNo_Ingredients_Overwrite_YN() As String
        Get
            Return m_OrgNo_Ingredients_Overwrite_YN
        End Get
    End Property

    Public ReadOnly Property OriginalLabel_Format_TX() As String
        Get
            Return m_OrgLabel_Format_TX
        End Get
    End Property

    Public ReadOnly Property OriginalForce_Tare_YN() As String
        Get
            Return m_OrgForce_Tare_YN
        End Get
    End Property

    Public ReadOnly Property OriginalProduct_Group_TX() As String
        Get
            Return m_OrgProduct_Group_TX
        End Get
    End Property

    Public ReadOnly Property OriginalUpdate_Base_Case_Costs_YN() As String
        Get
            Return m_OrgUpdate_Base_Case_Costs_YN
        End Get
    End Property

    Public ReadOnly Property OriginalAuto_Update_Cost_YN() As String
        Get
            Return m_OrgAuto_Update_Cost_YN
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Item_YN() As String
        Get
            Return m_OrgWeb_Item_YN
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Web_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Web_Category_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPrompt_For_Description_YN() As String
        Get
            Return m_OrgPrompt_For_Description_YN
        End Get
    End Property
#End Region

#Region "Clone"
    ''' <summary>
    ''' PkId boxes Item_ID. A Nullable with no value boxes to Nothing, so a record without an
    ''' Item_ID reports a Nothing key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Item_ID is read through its getter, so PkId reflects every stored value at once,
            ' including values restored directly by CancelEdit.
            Return Item_ID
        End Get
    End Property

    ''' <summary>
    ''' Builds a second item with the parameterless constructor, so LoadNew runs for it, and copies
    ''' the live values into it. The Old and Org snapshots and ParentList are not copied, and the
    ''' connections set by ParentList are not set on the clone.
    ''' </summary>
    Public Function GetClone() As LocalItem

        ' Values pass through the public setters. Each stored value raises a notification on the
        ' clone, and an empty string from the source is not stored while the clone's field is
        ' Nothing or empty. Item_ID is copied too, so the clone reports the same PkId as the
        ' source until its Item_ID is changed.
        Return New LocalItem With {.Item_ID = Item_ID, .Name_TX = Name_TX, .Desc_TX = Desc_TX, .Dept_ID = Dept_ID, .Category_ID = Category_ID, .Sub_Category_ID = Sub_Category_ID, .Style_TX = Style_TX, .Size_TX = Size_TX, .Ref_Unit_CD = Ref_Unit_CD, .Color_ID = Color_ID, .Mfg_ID = Mfg_ID, .Vendor_Name_TX = Vendor_Name_TX, .Ref_Item_CD = Ref_Item_CD, .Image_Url_TX = Image_Url_TX, .Tax_YN = Tax_YN, .Fract_YN = Fract_YN, .Prompt_For_Price_YN = Prompt_For_Price_YN, .POS_Discountable_YN = POS_Discountable_YN, .Variable_Weight_YN = Variable_Weight_YN, .Food_Stamps_YN = Food_Stamps_YN, .Rain_Check_YN = Rain_Check_YN, .Creat_BY = Creat_BY, .Creat_DT = Creat_DT, .Mod_BY = Mod_BY, .Mod_DT = Mod_DT, .Activ_YN = Activ_YN, .UPC_TX = UPC_TX, .Color = Me.Color, .ItemType = ItemType, .Dept = Me.Dept, .Category = Me.Category, .Sub_Category = Sub_Category, .Reg_Price_NR = Reg_Price_NR, .Amnt_NR = Amnt_NR, .PriceChange_DT = PriceChange_DT, .PriceEnd_DT = PriceEnd_DT, .Mix_Name_TX = Mix_Name_TX, .UPC = Me.UPC, .PLU = PLU, .AutoSku = AutoSku, .Ref_Custom_ID = Ref_Custom_ID, .Custom = Custom, .Unit_Name_TX = Unit_Name_TX, .Mfg_Type_Name_TX = Mfg_Type_Name_TX, .Mfg_Type_CD = Mfg_Type_CD, .Deposit_Item_ID = Deposit_Item_ID, .Tax1_ID = Tax1_ID, .Tax2_ID = Tax2_ID, .Tax3_ID = Tax3_ID, .Deposit_Item_Name_TX = Deposit_Item_Name_TX, .Inventory_Qty_NR = Inventory_Qty_NR, .Average_Margin_Cost_NR = Average_Margin_Cost_NR, .Catalog_Margin_Cost_NR = Catalog_Margin_Cost_NR, .Discontinued_YN = Discontinued_YN, .TransmitToScale_YN = TransmitToScale_YN, .CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN, .SendSpecialPrices_YN = SendSpecialPrices_YN, .PLU_TX = PLU_TX, .Override_Desc_YN = Override_Desc_YN, .Scale_Desc_TX = Scale_Desc_TX, .Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR, .Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR, .Ingredients_TX = Ingredients_TX, .Ingredients_ID = Ingredients_ID, .Shelf_Life_TX = Shelf_Life_TX, .Product_Life_TX = Product_Life_TX, .Dept_Num_ID = Dept_Num_ID, .Target_Margin_NR = Target_Margin_NR, .Store_Ingredients_TX = Store_Ingredients_TX, .Store_Name_TX = Store_Name_TX, .No_Name_Overwrite_YN = No_Name_Overwrite_YN, .No_Ingredients_Overwrite_YN = No_Ingredients_Overwrite_YN, .Label_Format_TX = Label_Format_TX, .Force_Tare_YN = Force_Tare_YN, .Product_Group_TX = Product_Group_TX, .Update_Base_Case_Costs_YN = Update_Base_Case_Costs_YN, .Auto_Update_Cost_YN = Auto_Update_Cost_YN, .Web_Item_YN = Web_Item_YN, .Ref_Web_Category_ID = Ref_Web_Category_ID, .Prompt_For_Description_YN = Prompt_For_Description_YN}
    End Function
#End Region
End Class
