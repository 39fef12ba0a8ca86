''' <summary>
''' Holds one item price-check row as an editable business object built on
''' GalriVik.BaseBizDataObject, keeping three parallel sets of column values: the current values, an
''' Old snapshot used to roll back an edit, and an Org set of accepted values exposed read-only.
''' Data comes in through the full constructor or LoadDataFromDto, is changed through property
''' setters that store a value and raise a property change only on a real change, and goes out
''' through GetDto or GetClone. BeginEdit copies the current values into Old, CancelEdit copies them
''' back and can drop a new object from its ParentList, and AcceptChanges copies the current values
''' into Org before the base acceptance runs. A caller that wants rollback must call BeginEdit
''' before changing properties, and the Original... values follow a dto load only when that load is
''' accepted.
''' </summary>
Public Class V_ItemPriceCheck
  Inherits GalriVik.BaseBizDataObject

#Region "Member Variables"
  ''' <summary>
  ''' DtoGUID travels to and from the dto. GetClone gives the copy a fresh Guid so a clone never
  ''' shares it with its source.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' m_Dto holds the dto passed to the last LoadDataFromDto and is replaced by a new instance on
  ''' every GetDto call. It therefore refers to whichever of the two ran last.
  ''' </summary>
  Private m_Dto As PosCommon.dtoV_ItemPriceCheck
  ''' <summary>
  ''' Each column appears in the current, Old and Org sets and in both constructors, BeginEdit,
  ''' CancelEdit, AcceptChanges, LoadDataFromDto, GetDto and GetClone. A column added or removed in
  ''' one place must be changed in all of them, or edits, rollbacks and transfers will silently drop
  ''' it.
  ''' </summary>
  Private m_Item_ID As Decimal?
  ''' <summary>
  ''' String columns can hold either Nothing or "", and the setters treat both as the same empty
  ''' state, so whichever form got into the field first stays there. Code that reads these fields,
  ''' or the dto built from them, should test with String.IsNullOrEmpty rather than compare with
  ''' Nothing or "" alone. For example, a field holding "" that is then set to Nothing keeps "",
  ''' because none of the three setter branches matches, and a later GetDto sends "" rather than
  ''' Nothing.
  ''' </summary>
  Private m_Name_TX As String
  Private m_Desc_TX As String
  ''' <summary>
  ''' Nullable numeric columns keep unset and zero apart: HasValue False means no value, while 0 is
  ''' a real value. Setting Dept_ID to 0 over Nothing takes the first setter branch, stores 0 and
  ''' raises Dept_ID, and setting Nothing over 0 does the same in reverse. Code that needs a plain
  ''' number must check HasValue first, because reading Value on an unset nullable throws
  ''' InvalidOperationException.
  ''' </summary>
  Private m_Dept_ID As Decimal?
  Private m_Category_ID As Decimal?
  Private m_Sub_Category_ID As Decimal?
  Private m_Style_TX As String
  Private m_Size_TX As String
  Private m_Ref_Unit_CD As Decimal?
  Private m_Color_ID As Decimal?
  Private m_Mfg_ID As Decimal?
  Private m_Vendor_Name_TX As String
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
  ''' <summary>
  ''' Date? columns follow the same unset-versus-value rule as the Decimal? ones: Nothing is
  ''' different from every real date, including the earliest one Date can hold. Nothing in this
  ''' class fills the creation or modification stamps on its own. They carry only what the
  ''' constructor, a dto load, a setter call or a clone puts into them, so a save path that needs
  ''' them current must set them itself.
  ''' </summary>
  Private m_Creat_DT As Date?
  Private m_Mod_BY As String
  Private m_Mod_DT As Date?
  Private m_Activ_YN As String
  Private m_UPC_TX As String
  ''' <summary>
  ''' The text columns Color, ItemType, Dept, Category and Sub_Category sit beside numeric columns
  ''' such as Color_ID, Dept_ID, Category_ID and Sub_Category_ID, but no code here links a name to a
  ''' number. Setting Dept_ID to a new value leaves Dept as it was. A caller that changes one column
  ''' of such a pair must change the other itself if the two are to agree in the dto.
  ''' </summary>
  Private m_Color As String
  Private m_ItemType As String
  Private m_Dept As String
  Private m_Category As String
  Private m_Sub_Category As String
  ''' <summary>
  ''' Reg_Price_NR and Amnt_NR are separate columns, and this class does no arithmetic between them.
  ''' Neither setter reads the other, so setting Reg_Price_NR to 4.49 leaves Amnt_NR unchanged. A
  ''' dto built afterwards carries both values exactly as they stand, whether or not they agree with
  ''' each other.
  ''' </summary>
  Private m_Reg_Price_NR As Decimal?
  Private m_Amnt_NR As Decimal?
  ''' <summary>
  ''' PriceChange_DT and PriceEnd_DT are not checked against each other or against any other column.
  ''' An end date earlier than the change date is stored as given, and either one may be Nothing
  ''' while the other holds a date; a caller that relies on an ordered pair has to check it before
  ''' setting them.
  ''' </summary>
  Private m_PriceChange_DT As Date?
  Private m_PriceEnd_DT As Date?
  Private m_Mix_Name_TX As String
  ''' <summary>
  ''' UPC and UPC_TX, and likewise PLU and PLU_TX, are distinct columns, each with its own property,
  ''' Old field, Org field and dto member. Every copy step handles them one by one, so a value set
  ''' on one member of a pair never reaches the other through this class.
  ''' </summary>
  Private m_UPC As String
  Private m_PLU As String
  Private m_AutoSku As String
  Private m_Ref_Custom_ID As Decimal?
  Private m_Custom As String
  Private m_Unit_Name_TX As String
  Private m_Mfg_Type_Name_TX As String
  Private m_Mfg_Type_CD As Decimal?
  Private m_Deposit_Item_ID As Decimal?
  ''' <summary>
  ''' The three tax IDs are independent nullable columns. No rule here requires Tax1_ID to be filled
  ''' before Tax2_ID or Tax3_ID, so any mix of set and unset values is stored, snapshotted, accepted
  ''' and sent in the dto just as it stands.
  ''' </summary>
  Private m_Tax1_ID As Decimal?
  Private m_Tax2_ID As Decimal?
  Private m_Tax3_ID As Decimal?
  Private m_Deposit_Item_Name_TX As String
  ''' <summary>
  ''' No range is enforced on the numeric columns. A negative Inventory_Qty_NR, a zero or negative
  ''' margin, or a negative tare weight is stored, raised and sent in the dto exactly like any other
  ''' value, so any validation of quantities, costs or weights has to happen before the setters are
  ''' called.
  ''' </summary>
  Private m_Inventory_Qty_NR As Decimal?
  Private m_Average_Margin_Cost_NR As Decimal?
  Private m_Catalog_Margin_Cost_NR As Decimal?
  Private m_Discontinued_YN As String
  Private m_TransmitToScale_YN As String
  Private m_CalculateQtyFromPrice_YN As String
  Private m_SendSpecialPrices_YN As String
  Private m_PLU_TX As String
  Private m_Override_Desc_YN As String
  Private m_Scale_Desc_TX As String
  Private m_Wrapped_Tare_Wght_NR As Decimal?
  Private m_Unwrapped_Tare_Wght_NR As Decimal?
  Private m_Ingredients_TX As String
  Private m_Ingredients_ID As Decimal?
  Private m_Shelf_Life_TX As String
  Private m_Product_Life_TX As String
  Private m_Dept_Num_ID As Decimal?
  Private m_Target_Margin_NR As Decimal?
  Private m_Store_Ingredients_TX As String
  Private m_Store_Name_TX As String
  Private m_No_Name_Overwrite_YN As String
  Private m_No_Ingredients_Overwrite_YN As String
  Private m_Label_Format_TX As String
  Private m_Force_Tare_YN As String
  Private m_Product_Group_TX As String
  Private m_Update_Base_Case_Costs_YN As String
  Private m_Auto_Update_Cost_YN As String
  Private m_Web_Item_YN As String
  Private m_Ref_Web_Category_ID As Decimal?
  Private m_Prompt_For_Description_YN As String
  ''' <summary>
  ''' Store_ID is the last column in each column-wise block of this class: the three field sets, the
  ''' full constructor, AcceptChanges, BeginEdit, CancelEdit, the properties, the Original...
  ''' properties, LoadDataFromDto, GetDto and the GetClone initializer. Keeping the same column
  ''' order in each block makes it easy to check, side by side, that a new column was added to all
  ''' of them.
  ''' </summary>
  Private m_Store_ID As Decimal?
#End Region

#Region "Original Value Member Variables"
  ''' <summary>
  ''' This is the snapshot taken by the first BeginEdit of an edit and copied back by CancelEdit. It
  ''' is separate from the Org set: AcceptChanges does not refresh it, and CancelEdit does not touch
  ''' the Org values.
  ''' </summary>
  Private m_OldItem_ID As Decimal?
  ''' <summary>
  ''' Copying a String into this snapshot copies only the reference. That is enough because .NET
  ''' strings are immutable: a later setter points the current field at a different string and
  ''' leaves the snapshot's string untouched. Decimal? and Date? are structures and are copied
  ''' whole, so one assignment per column gives a complete, independent snapshot.
  ''' </summary>
  Private m_OldName_TX As String
  Private m_OldDesc_TX As String
  Private m_OldDept_ID As Decimal?
  Private m_OldCategory_ID As Decimal?
  Private m_OldSub_Category_ID As Decimal?
  Private m_OldStyle_TX As String
  Private m_OldSize_TX As String
  Private m_OldRef_Unit_CD As Decimal?
  Private m_OldColor_ID As Decimal?
  Private m_OldMfg_ID As Decimal?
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
  Private m_OldCreat_DT As Date?
  Private m_OldMod_BY As String
  Private m_OldMod_DT As Date?
  Private m_OldActiv_YN As String
  Private m_OldUPC_TX As String
  Private m_OldColor As String
  Private m_OldItemType As String
  Private m_OldDept As String
  Private m_OldCategory As String
  Private m_OldSub_Category As String
  Private m_OldReg_Price_NR As Decimal?
  Private m_OldAmnt_NR As Decimal?
  Private m_OldPriceChange_DT As Date?
  Private m_OldPriceEnd_DT As Date?
  Private m_OldMix_Name_TX As String
  Private m_OldUPC As String
  Private m_OldPLU As String
  Private m_OldAutoSku As String
  Private m_OldRef_Custom_ID As Decimal?
  Private m_OldCustom As String
  Private m_OldUnit_Name_TX As String
  Private m_OldMfg_Type_Name_TX As String
  Private m_OldMfg_Type_CD As Decimal?
  Private m_OldDeposit_Item_ID As Decimal?
  Private m_OldTax1_ID As Decimal?
  Private m_OldTax2_ID As Decimal?
  Private m_OldTax3_ID As Decimal?
  Private m_OldDeposit_Item_Name_TX As String
  Private m_OldInventory_Qty_NR As Decimal?
  Private m_OldAverage_Margin_Cost_NR As Decimal?
  Private m_OldCatalog_Margin_Cost_NR As Decimal?
  Private m_OldDiscontinued_YN As String
  Private m_OldTransmitToScale_YN As String
  Private m_OldCalculateQtyFromPrice_YN As String
  Private m_OldSendSpecialPrices_YN As String
  Private m_OldPLU_TX As String
  Private m_OldOverride_Desc_YN As String
  Private m_OldScale_Desc_TX As String
  Private m_OldWrapped_Tare_Wght_NR As Decimal?
  Private m_OldUnwrapped_Tare_Wght_NR As Decimal?
  Private m_OldIngredients_TX As String
  Private m_OldIngredients_ID As Decimal?
  Private m_OldShelf_Life_TX As String
  Private m_OldProduct_Life_TX As String
  Private m_OldDept_Num_ID As Decimal?
  Private m_OldTarget_Margin_NR As Decimal?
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
  Private m_OldRef_Web_Category_ID As Decimal?
  Private m_OldPrompt_For_Description_YN As String
  ''' <summary>
  ''' Within this class only BeginEdit writes the Old fields. Before the first BeginEdit they hold
  ''' their default Nothing, and CancelEdit copies them back whenever it finds m_Editing True, so
  ''' the snapshot is meaningful only after a BeginEdit that ran while m_Editing was False.
  ''' </summary>
  Private m_OldStore_ID As Decimal?
#End Region

#Region "Original Cached Value Member Variables"
  ''' <summary>
  ''' These are the values as of the last AcceptChanges, exposed read-only through the Original...
  ''' properties. In this class only AcceptChanges writes them; BeginEdit, CancelEdit, the setters
  ''' and GetClone leave them alone.
  ''' </summary>
  Private m_OrgItem_ID As Decimal?
  ''' <summary>
  ''' The Original... properties read these fields directly, so after the full constructor they
  ''' still read Nothing even though the current values are filled. For example, an object built
  ''' with nName_TX "Milk" reports Name_TX "Milk" and OriginalName_TX Nothing until AcceptChanges
  ''' runs, either directly or through an accepted LoadDataFromDto.
  ''' </summary>
  Private m_OrgName_TX As String
  Private m_OrgDesc_TX As String
  Private m_OrgDept_ID As Decimal?
  Private m_OrgCategory_ID As Decimal?
  Private m_OrgSub_Category_ID As Decimal?
  Private m_OrgStyle_TX As String
  Private m_OrgSize_TX As String
  Private m_OrgRef_Unit_CD As Decimal?
  Private m_OrgColor_ID As Decimal?
  Private m_OrgMfg_ID As Decimal?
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
  Private m_OrgCreat_DT As Date?
  Private m_OrgMod_BY As String
  Private m_OrgMod_DT As Date?
  Private m_OrgActiv_YN As String
  Private m_OrgUPC_TX As String
  Private m_OrgColor As String
  Private m_OrgItemType As String
  Private m_OrgDept As String
  Private m_OrgCategory As String
  Private m_OrgSub_Category As String
  ''' <summary>
  ''' Org values are plain copies of the current fields, so comparing Reg_Price_NR with
  ''' OriginalReg_Price_NR uses Decimal equality, which ignores scale. A current 2.5 against an
  ''' original 2.50 compares equal even though the two print differently.
  ''' </summary>
  Private m_OrgReg_Price_NR As Decimal?
  Private m_OrgAmnt_NR As Decimal?
  Private m_OrgPriceChange_DT As Date?
  Private m_OrgPriceEnd_DT As Date?
  Private m_OrgMix_Name_TX As String
  Private m_OrgUPC As String
  Private m_OrgPLU As String
  Private m_OrgAutoSku As String
  Private m_OrgRef_Custom_ID As Decimal?
  Private m_OrgCustom As String
  Private m_OrgUnit_Name_TX As String
  Private m_OrgMfg_Type_Name_TX As String
  Private m_OrgMfg_Type_CD As Decimal?
  Private m_OrgDeposit_Item_ID As Decimal?
  Private m_OrgTax1_ID As Decimal?
  Private m_OrgTax2_ID As Decimal?
  Private m_OrgTax3_ID As Decimal?
  Private m_OrgDeposit_Item_Name_TX As String
  Private m_OrgInventory_Qty_NR As Decimal?
  Private m_OrgAverage_Margin_Cost_NR As Decimal?
  Private m_OrgCatalog_Margin_Cost_NR As Decimal?
  Private m_OrgDiscontinued_YN As String
  Private m_OrgTransmitToScale_YN As String
  Private m_OrgCalculateQtyFromPrice_YN As String
  Private m_OrgSendSpecialPrices_YN As String
  Private m_OrgPLU_TX As String
  Private m_OrgOverride_Desc_YN As String
  Private m_OrgScale_Desc_TX As String
  Private m_OrgWrapped_Tare_Wght_NR As Decimal?
  Private m_OrgUnwrapped_Tare_Wght_NR As Decimal?
  Private m_OrgIngredients_TX As String
  Private m_OrgIngredients_ID As Decimal?
  Private m_OrgShelf_Life_TX As String
  Private m_OrgProduct_Life_TX As String
  Private m_OrgDept_Num_ID As Decimal?
  Private m_OrgTarget_Margin_NR As Decimal?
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
  Private m_OrgRef_Web_Category_ID As Decimal?
  Private m_OrgPrompt_For_Description_YN As String
  Private m_OrgStore_ID As Decimal?
#End Region

#Region "Public Constructors"
  ''' <summary>
  ''' LoadNew runs only after the base constructor. GetClone builds on this constructor before its
  ''' initializer sets the values.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    ' The full constructor does not make this call, so two objects holding the same column values
    ' can still differ in whatever state LoadNew sets, depending on which constructor built them.
    ' Every object made by GetClone comes through here.
    LoadNew()
  End Sub

  ''' <summary>
  ''' Every field is assigned directly, bypassing the property setters. No property change is
  ''' raised, and "" and Nothing are kept exactly as passed. DtoGUID, ParentList and the Old and Org
  ''' sets are not filled here, and LoadNew is not called, so Original... reflects these values only
  ''' after AcceptChanges. Many neighbouring parameters share a type, so a swapped argument still
  ''' compiles.
  ''' </summary>
  Public Sub New(ByVal nItem_ID As Decimal?, _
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
                 ByVal nPriceChange_DT As Date?, _
                 ByVal nPriceEnd_DT As Date?, _
                 ByVal nMix_Name_TX As String, _
                 ByVal nUPC As String, _
                 ByVal nPLU As String, _
                 ByVal nAutoSku As String, _
                 ByVal nRef_Custom_ID As Decimal?, _
                 ByVal nCustom As String, _
                 ByVal nUnit_Name_TX As String, _
                 ByVal nMfg_Type_Name_TX As String, _
                 ByVal nMfg_Type_CD As Decimal?, _
                 ByVal nDeposit_Item_ID As Decimal?, _
                 ByVal nTax1_ID As Decimal?, _
                 ByVal nTax2_ID As Decimal?, _
                 ByVal nTax3_ID As Decimal?, _
                 ByVal nDeposit_Item_Name_TX As String, _
                 ByVal nInventory_Qty_NR As Decimal?, _
                 ByVal nAverage_Margin_Cost_NR As Decimal?, _
                 ByVal nCatalog_Margin_Cost_NR As Decimal?, _
                 ByVal nDiscontinued_YN As String, _
                 ByVal nTransmitToScale_YN As String, _
                 ByVal nCalculateQtyFromPrice_YN As String, _
                 ByVal nSendSpecialPrices_YN As String, _
                 ByVal nPLU_TX As String, _
                 ByVal nOverride_Desc_YN As String, _
                 ByVal nScale_Desc_TX As String, _
                 ByVal nWrapped_Tare_Wght_NR As Decimal?, _
                 ByVal nUnwrapped_Tare_Wght_NR As Decimal?, _
                 ByVal nIngredients_TX As String, _
                 ByVal nIngredients_ID As Decimal?, _
                 ByVal nShelf_Life_TX As String, _
                 ByVal nProduct_Life_TX As String, _
                 ByVal nDept_Num_ID As Decimal?, _
                 ByVal nTarget_Margin_NR As Decimal?, _
                 ByVal nStore_Ingredients_TX As String, _
                 ByVal nStore_Name_TX As String, _
                 ByVal nNo_Name_Overwrite_YN As String, _
                 ByVal nNo_Ingredients_Overwrite_YN As String, _
                 ByVal nLabel_Format_TX As String, _
                 ByVal nForce_Tare_YN As String, _
                 ByVal nProduct_Group_TX As String, _
                 ByVal nUpdate_Base_Case_Costs_YN As String, _
                 ByVal nAuto_Update_Cost_YN As String, _
                 ByVal nWeb_Item_YN As String, _
                 ByVal nRef_Web_Category_ID As Decimal?, _
                 ByVal nPrompt_For_Description_YN As String, _
                 ByVal nStore_ID As Decimal?)
    MyBase.New()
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
    m_Rain_Check_YN = nRain_Check_YN
    ' Creation and modification stamps are taken exactly as passed. This constructor does not fill
    ' them from the clock or from any user, so a caller that wants them set must pass them, and
    ' Nothing stays Nothing.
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
    ' Because the field is assigned directly, a price passed as 2.50 keeps its scale here. A
    ' setter call carrying 2.50 over a stored 2.5 would be ignored, since the values compare
    ' equal, so only this constructor or a change from another value lets the trailing zero into
    ' the field, and from there into the getter and GetDto.
    m_Reg_Price_NR = nReg_Price_NR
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
    m_Prompt_For_Description_YN = nPrompt_For_Description_YN
    m_Store_ID = nStore_ID
  End Sub

#End Region

#Region "Public Properties"
  ' This link is to the List that contains the Current Object
  Friend m_ParentList As V_ItemPriceCheckCollection
  ''' <summary>
  ''' CancelEdit uses this link to remove a new object from its list. When it is Nothing the object
  ''' is left alone. The backing field is Friend, so code in the same assembly can set it without
  ''' this property.
  ''' </summary>
  Public Property ParentList() As V_ItemPriceCheckCollection
    Get
      Return m_ParentList
    End Get
    Set(Value As V_ItemPriceCheckCollection)
      ' Setting this only changes which list CancelEdit later removes the object from. The setter
      ' does not add the object to the new list, does not remove it from an earlier one, and
      ' raises no property change.
      m_ParentList = Value
    End Set
  End Property
#End Region

#Region "Overloaded Methods"
  ''' <summary>
  ''' Commit all changes made since the last acceptchanges, or object creation.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    ' The current values are copied into the Org set before the base AcceptChanges runs. This
    ' override does not refresh the Old snapshot. If CancelEdit later restores during the same
    ' edit, it goes back to the BeginEdit values rather than the accepted ones, which leaves
    ' Original... ahead of the current values.
    m_OrgItem_ID = m_Item_ID
    ' The copy reads the fields, not the getters, so each Org value is exactly what is stored,
    ' including which of "" or Nothing a string holds and the scale of a decimal. Item_ID is
    ' accepted with the rest, so an accepted key change moves OriginalItem_ID together with PkId.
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
    ' Example inside an open edit: BeginEdit with Reg_Price_NR 3, set it to 4, call AcceptChanges,
    ' then CancelEdit. This line makes the Org value 4, CancelEdit puts the current value back to
    ' 3 from the Old snapshot, and OriginalReg_Price_NR still reads 4.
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
    ' This override itself leaves m_Editing, the Old snapshot and m_ParentList untouched; whatever
    ' else changes during acceptance is done by the base AcceptChanges called below.
    m_OrgStore_ID = m_Store_ID
    ' This call stays after the copy so that the Org values are already current when the base
    ' AcceptChanges runs.
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Starts an edit transaction - call before changing any properties on the object.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    ' Save the current value of all properties.
    If Not m_Editing Then
      ' Only the first BeginEdit of an edit takes the snapshot. A repeated or nested call while
      ' m_Editing is True keeps the earlier values, so CancelEdit returns to the start of the
      ' outermost edit. Example: BeginEdit, Reg_Price_NR 3 set to 4, BeginEdit again, set to 5,
      ' then CancelEdit gives 3.
      m_OldItem_ID = m_Item_ID
      ' The snapshot reads the fields directly, so BeginEdit raises no property change and costs
      ' one assignment per column. Item_ID is included, so a key changed during the edit is put
      ' back by CancelEdit together with the other columns.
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
      m_OldStore_ID = m_Store_ID
    End If
    ' m_Editing is set even when the snapshot was skipped. In this class only CancelEdit clears it
    ' again.
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Cancels a current edit transaction and restores object state to start of edit.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    ' Fields are restored only while an edit is open, since the Old values are otherwise unset or
    ' left over from an earlier edit. Restoring writes the fields directly, so this method raises
    ' no property change for any rolled-back value.
    If m_Editing Then
      ' Restoring Item_ID also moves PkId back. Example: Item_ID 10, BeginEdit, set to 11,
      ' CancelEdit: Item_ID and PkId read 10 again, while listeners that were told of the change
      ' to 11 hear nothing of the return to 10.
      m_Item_ID = m_OldItem_ID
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
      ' A value cleared during the edit also comes back. With 3.99 at BeginEdit and Reg_Price_NR
      ' then set to Nothing, this line stores 3.99 again with its scale intact, because the Old
      ' field holds the exact value that was there.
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
      m_Store_ID = m_OldStore_ID
    End If
    ' This check sits outside the m_Editing test, so a new object that has a parent list is
    ' removed on every CancelEdit, including one with no prior BeginEdit. Both operands of And are
    ' evaluated, and neither of them can throw.
    If m_NewObject And m_ParentList IsNot Nothing Then
      ' m_ParentList is not cleared after the removal, so the object still refers to the list it
      ' was taken out of. A second CancelEdit while m_NewObject is still True calls Remove on that
      ' list again.
      m_ParentList.Remove(Me)
    End If
    ' m_Editing is cleared last, after any removal from the parent list.
    m_Editing = False
  End Sub

#End Region

#Region "Public Properties"
  ''' <summary>
  ''' DtoGUID
  ''' </summary>
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(Value As Guid)
      ' Unlike the column setters, this one has no equality test and raises no property change, so
      ' assigning the same Guid again and assigning a different one are both silent.
      ' LoadDataFromDto and GetClone set the value through here.
      m_DtoGUID = Value
    End Set
  End Property


  ''' <summary>
  ''' Item_ID
  ''' </summary>
  Public Property Item_ID() As Decimal?
    Get
      ' The getter gives the same result as returning the field: Nothing when unset, otherwise a
      ' Decimal? holding the stored value. Every Decimal? and Date? getter here follows the same
      ' shape.
      If Not m_Item_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Item_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      ' A change is raised only when the value really changes: Nothing to a value, a value to
      ' Nothing, or two different values. Nothing over Nothing is ignored. Item_ID also backs
      ' PkId, so changing it changes the object's key.
      If (Value.HasValue And Not m_Item_ID.HasValue) Or
         (m_Item_ID.HasValue And Not Value.HasValue) Then

        ' First branch example: with Item_ID unset, setting 25 stores 25 and raises Item_ID once;
        ' setting Nothing afterwards stores Nothing and raises it again.
        m_Item_ID = Value
        ' The notification follows the assignment, so a handler that reads Item_ID or PkId while
        ' handling it already sees the new value. The same order holds in every setter here.
        NotifyPropertyChanged("Item_ID")

      ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
        ' Second branch: Value.Equals compares the two nullable values, so 25 over 25 is ignored
        ' and 26 over 25 is stored and raised.
        m_Item_ID = Value
        NotifyPropertyChanged("Item_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Name_TX
  ''' </summary>
  Public Property Name_TX() As String
    Get
      Return m_Name_TX
    End Get
    Set(ByVal Value As String)
      ' Nothing and "" count as the same empty state here. Setting "" over Nothing, or Nothing
      ' over "", matches none of the three branches, so nothing is stored and no change is raised.
      ' A real change is stored and raised once, and setting the same text again is ignored. Every
      ' other String property in this class follows these same three branches.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
        ' Example: with Name_TX Nothing, setting "Milk" takes this first branch, stores "Milk" and
        ' raises Name_TX. String.IsNullOrEmpty treats " " as not empty, so a single space over
        ' Nothing is also stored and raised here.
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
        ' Example: with Name_TX "Milk", setting "" takes this branch and stores "", and setting
        ' Nothing would store Nothing. Either way the property now reads as empty and one change
        ' is raised.
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX)) _
                    AndAlso Not Value.Equals(m_Name_TX) Then
        ' Example: "Milk" over "Milk" is ignored, while "Milk " with a trailing space over "Milk"
        ' is a real change, because Equals compares the strings ordinally and character by
        ' character.
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Desc_TX
  ''' </summary>
  Public Property Desc_TX() As String
    Get
      Return m_Desc_TX
    End Get
    Set(ByVal Value As String)
      ' The first two conditions use And rather than AndAlso, so both String.IsNullOrEmpty calls
      ' run every time; that is harmless because IsNullOrEmpty accepts Nothing. The third
      ' condition must short-circuit, since Value.Equals would throw a NullReferenceException on
      ' Nothing, and AndAlso lets it run only once both strings are known to be non-empty.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Desc_TX) Then
        m_Desc_TX = Value
        NotifyPropertyChanged("Desc_TX")
      ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(Value) Then
        m_Desc_TX = Value
        NotifyPropertyChanged("Desc_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX)) _
                    AndAlso Not Value.Equals(m_Desc_TX) Then
        m_Desc_TX = Value
        NotifyPropertyChanged("Desc_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Dept_ID
  ''' </summary>
  Public Property Dept_ID() As Decimal?
    Get
      If Not m_Dept_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Dept_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      ' The first condition uses And and Or without short-circuit, so all four HasValue reads run;
      ' HasValue cannot throw, so that is harmless. By the time the ElseIf is reached both sides
      ' are known to hold a value or both to be unset, and AndAlso stops before Equals when either
      ' is unset.
      If (Value.HasValue And Not m_Dept_ID.HasValue) Or
         (m_Dept_ID.HasValue And Not Value.HasValue) Then

        m_Dept_ID = Value
        NotifyPropertyChanged("Dept_ID")

      ElseIf Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Equals(m_Dept_ID) Then
        m_Dept_ID = Value
        NotifyPropertyChanged("Dept_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Category_ID
  ''' </summary>
  Public Property Category_ID() As Decimal?
    Get
      If Not m_Category_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Category_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Category_ID.HasValue) Or
         (m_Category_ID.HasValue And Not Value.HasValue) Then

        m_Category_ID = Value
        NotifyPropertyChanged("Category_ID")

      ElseIf Value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not Value.Equals(m_Category_ID) Then
        m_Category_ID = Value
        NotifyPropertyChanged("Category_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Sub_Category_ID
  ''' </summary>
  Public Property Sub_Category_ID() As Decimal?
    Get
      If Not m_Sub_Category_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Sub_Category_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Sub_Category_ID.HasValue) Or
         (m_Sub_Category_ID.HasValue And Not Value.HasValue) Then

        m_Sub_Category_ID = Value
        NotifyPropertyChanged("Sub_Category_ID")

      ElseIf Value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(m_Sub_Category_ID) Then
        m_Sub_Category_ID = Value
        NotifyPropertyChanged("Sub_Category_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Style_TX
  ''' </summary>
  Public Property Style_TX() As String
    Get
      Return m_Style_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) Then
        m_Style_TX = Value
        NotifyPropertyChanged("Style_TX")
      ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) Then
        m_Style_TX = Value
        NotifyPropertyChanged("Style_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX)) _
                    AndAlso Not Value.Equals(m_Style_TX) Then
        m_Style_TX = Value
        NotifyPropertyChanged("Style_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Size_TX
  ''' </summary>
  Public Property Size_TX() As String
    Get
      Return m_Size_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
        m_Size_TX = Value
        NotifyPropertyChanged("Size_TX")
      ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
        m_Size_TX = Value
        NotifyPropertyChanged("Size_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX)) _
                    AndAlso Not Value.Equals(m_Size_TX) Then
        m_Size_TX = Value
        NotifyPropertyChanged("Size_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Ref_Unit_CD
  ''' </summary>
  Public Property Ref_Unit_CD() As Decimal?
    Get
      If Not m_Ref_Unit_CD.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Ref_Unit_CD.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      ' Ref_Unit_CD and Unit_Name_TX are not linked by any code here; setting the code leaves the
      ' unit name as it was, and both go to the dto as stored.
      If (Value.HasValue And Not m_Ref_Unit_CD.HasValue) Or
         (m_Ref_Unit_CD.HasValue And Not Value.HasValue) Then

        m_Ref_Unit_CD = Value
        NotifyPropertyChanged("Ref_Unit_CD")

      ElseIf Value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not Value.Equals(m_Ref_Unit_CD) Then
        m_Ref_Unit_CD = Value
        NotifyPropertyChanged("Ref_Unit_CD")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Color_ID
  ''' </summary>
  Public Property Color_ID() As Decimal?
    Get
      If Not m_Color_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Color_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Color_ID.HasValue) Or
         (m_Color_ID.HasValue And Not Value.HasValue) Then

        m_Color_ID = Value
        NotifyPropertyChanged("Color_ID")

      ElseIf Value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not Value.Equals(m_Color_ID) Then
        m_Color_ID = Value
        NotifyPropertyChanged("Color_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Mfg_ID
  ''' </summary>
  Public Property Mfg_ID() As Decimal?
    Get
      If Not m_Mfg_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Mfg_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Mfg_ID.HasValue) Or
         (m_Mfg_ID.HasValue And Not Value.HasValue) Then

        m_Mfg_ID = Value
        NotifyPropertyChanged("Mfg_ID")

      ElseIf Value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not Value.Equals(m_Mfg_ID) Then
        m_Mfg_ID = Value
        NotifyPropertyChanged("Mfg_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Vendor_Name_TX
  ''' </summary>
  Public Property Vendor_Name_TX() As String
    Get
      Return m_Vendor_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
        m_Vendor_Name_TX = Value
        NotifyPropertyChanged("Vendor_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Vendor_Name_TX = Value
        NotifyPropertyChanged("Vendor_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX)) _
                    AndAlso Not Value.Equals(m_Vendor_Name_TX) Then
        m_Vendor_Name_TX = Value
        NotifyPropertyChanged("Vendor_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Ref_Item_CD
  ''' </summary>
  Public Property Ref_Item_CD() As String
    Get
      Return m_Ref_Item_CD
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
        m_Ref_Item_CD = Value
        NotifyPropertyChanged("Ref_Item_CD")
      ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
        m_Ref_Item_CD = Value
        NotifyPropertyChanged("Ref_Item_CD")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD)) _
                    AndAlso Not Value.Equals(m_Ref_Item_CD) Then
        m_Ref_Item_CD = Value
        NotifyPropertyChanged("Ref_Item_CD")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Image_Url_TX
  ''' </summary>
  Public Property Image_Url_TX() As String
    Get
      Return m_Image_Url_TX
    End Get
    Set(ByVal Value As String)
      ' The text is not checked for form, so a value that is not a well-formed address is stored
      ' and raised like any other, and goes out in the dto unchanged.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Image_Url_TX) Then
        m_Image_Url_TX = Value
        NotifyPropertyChanged("Image_Url_TX")
      ElseIf Not String.IsNullOrEmpty(m_Image_Url_TX) And String.IsNullOrEmpty(Value) Then
        m_Image_Url_TX = Value
        NotifyPropertyChanged("Image_Url_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Image_Url_TX)) _
                    AndAlso Not Value.Equals(m_Image_Url_TX) Then
        m_Image_Url_TX = Value
        NotifyPropertyChanged("Image_Url_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Tax_YN
  ''' </summary>
  Public Property Tax_YN() As String
    Get
      Return m_Tax_YN
    End Get
    Set(ByVal Value As String)
      ' Flag properties are plain strings. Nothing in this class limits them to particular
      ' letters, and because the comparison is case-sensitive, "y" over "Y" is stored and raised
      ' as a change.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_YN) Then
        m_Tax_YN = Value
        NotifyPropertyChanged("Tax_YN")
      ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(Value) Then
        m_Tax_YN = Value
        NotifyPropertyChanged("Tax_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN)) _
                    AndAlso Not Value.Equals(m_Tax_YN) Then
        m_Tax_YN = Value
        NotifyPropertyChanged("Tax_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Fract_YN
  ''' </summary>
  Public Property Fract_YN() As String
    Get
      Return m_Fract_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fract_YN) Then
        m_Fract_YN = Value
        NotifyPropertyChanged("Fract_YN")
      ElseIf Not String.IsNullOrEmpty(m_Fract_YN) And String.IsNullOrEmpty(Value) Then
        m_Fract_YN = Value
        NotifyPropertyChanged("Fract_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Fract_YN)) _
                    AndAlso Not Value.Equals(m_Fract_YN) Then
        m_Fract_YN = Value
        NotifyPropertyChanged("Fract_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Prompt_For_Price_YN
  ''' </summary>
  Public Property Prompt_For_Price_YN() As String
    Get
      Return m_Prompt_For_Price_YN
    End Get
    Set(ByVal Value As String)
      ' Flags are compared as whole strings, so "Y" and "Yes" are different values. Setting "Yes"
      ' over "Y" stores "Yes" and raises a change, and the dto sends "Yes".
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
        m_Prompt_For_Price_YN = Value
        NotifyPropertyChanged("Prompt_For_Price_YN")
      ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) And String.IsNullOrEmpty(Value) Then
        m_Prompt_For_Price_YN = Value
        NotifyPropertyChanged("Prompt_For_Price_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Price_YN)) _
                    AndAlso Not Value.Equals(m_Prompt_For_Price_YN) Then
        m_Prompt_For_Price_YN = Value
        NotifyPropertyChanged("Prompt_For_Price_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' POS_Discountable_YN
  ''' </summary>
  Public Property POS_Discountable_YN() As String
    Get
      Return m_POS_Discountable_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then
        m_POS_Discountable_YN = Value
        NotifyPropertyChanged("POS_Discountable_YN")
      ElseIf Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(Value) Then
        m_POS_Discountable_YN = Value
        NotifyPropertyChanged("POS_Discountable_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_POS_Discountable_YN)) _
                    AndAlso Not Value.Equals(m_POS_Discountable_YN) Then
        m_POS_Discountable_YN = Value
        NotifyPropertyChanged("POS_Discountable_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Variable_Weight_YN
  ''' </summary>
  Public Property Variable_Weight_YN() As String
    Get
      Return m_Variable_Weight_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Variable_Weight_YN) Then
        m_Variable_Weight_YN = Value
        NotifyPropertyChanged("Variable_Weight_YN")
      ElseIf Not String.IsNullOrEmpty(m_Variable_Weight_YN) And String.IsNullOrEmpty(Value) Then
        m_Variable_Weight_YN = Value
        NotifyPropertyChanged("Variable_Weight_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Variable_Weight_YN)) _
                    AndAlso Not Value.Equals(m_Variable_Weight_YN) Then
        m_Variable_Weight_YN = Value
        NotifyPropertyChanged("Variable_Weight_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Food_Stamps_YN
  ''' </summary>
  Public Property Food_Stamps_YN() As String
    Get
      Return m_Food_Stamps_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then
        m_Food_Stamps_YN = Value
        NotifyPropertyChanged("Food_Stamps_YN")
      ElseIf Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(Value) Then
        m_Food_Stamps_YN = Value
        NotifyPropertyChanged("Food_Stamps_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN)) _
                    AndAlso Not Value.Equals(m_Food_Stamps_YN) Then
        m_Food_Stamps_YN = Value
        NotifyPropertyChanged("Food_Stamps_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Rain_Check_YN
  ''' </summary>
  Public Property Rain_Check_YN() As String
    Get
      Return m_Rain_Check_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Rain_Check_YN) Then
        m_Rain_Check_YN = Value
        NotifyPropertyChanged("Rain_Check_YN")
      ElseIf Not String.IsNullOrEmpty(m_Rain_Check_YN) And String.IsNullOrEmpty(Value) Then
        m_Rain_Check_YN = Value
        NotifyPropertyChanged("Rain_Check_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Rain_Check_YN)) _
                    AndAlso Not Value.Equals(m_Rain_Check_YN) Then
        m_Rain_Check_YN = Value
        NotifyPropertyChanged("Rain_Check_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Creat_BY
  ''' </summary>
  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY)) _
                    AndAlso Not Value.Equals(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Creat_DT
  ''' </summary>
  Public Property Creat_DT() As Date?
    Get
      If Not m_Creat_DT.HasValue Then
        Return Nothing
      Else
        Return New Date?(m_Creat_DT.Value)
      End If
    End Get
    Set(ByVal Value As Date?)
      ' Equals on Date? compares ticks, so two times on the same day are different values. Setting
      ' 09:00 over midnight of that day stores the new time and raises Creat_DT.
      If (Value.HasValue And Not m_Creat_DT.HasValue) Or
         (m_Creat_DT.HasValue And Not Value.HasValue) Then

        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")

      ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Mod_BY
  ''' </summary>
  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY)) _
                    AndAlso Not Value.Equals(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Mod_DT
  ''' </summary>
  Public Property Mod_DT() As Date?
    Get
      If Not m_Mod_DT.HasValue Then
        Return Nothing
      Else
        Return New Date?(m_Mod_DT.Value)
      End If
    End Get
    Set(ByVal Value As Date?)
      ' DateTime equality compares ticks only and ignores Kind. A value with the same ticks but a
      ' different Kind is treated as unchanged, so the stored Kind stays and nothing is raised.
      ' The same applies to Creat_DT, PriceChange_DT and PriceEnd_DT.
      If (Value.HasValue And Not m_Mod_DT.HasValue) Or
         (m_Mod_DT.HasValue And Not Value.HasValue) Then

        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")

      ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Activ_YN
  ''' </summary>
  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal Value As String)
      ' Activ_YN is a plain column and has no link to IsDeleted or Discontinued_YN. Setting it to
      ' any text leaves those untouched, and GetDto sends each of them separately.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN)) _
                    AndAlso Not Value.Equals(m_Activ_YN) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' UPC_TX
  ''' </summary>
  Public Property UPC_TX() As String
    Get
      Return m_UPC_TX
    End Get
    Set(ByVal Value As String)
      ' UPC_TX is text, so leading zeros count: "0123" and "123" are different values, and setting
      ' one over the other is stored and raised. No length or check-digit test is made here.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX) Then
        m_UPC_TX = Value
        NotifyPropertyChanged("UPC_TX")
      ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value) Then
        m_UPC_TX = Value
        NotifyPropertyChanged("UPC_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX)) _
                    AndAlso Not Value.Equals(m_UPC_TX) Then
        m_UPC_TX = Value
        NotifyPropertyChanged("UPC_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Color
  ''' </summary>
  Public Property Color() As String
    Get
      Return m_Color
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Color) Then
        m_Color = Value
        NotifyPropertyChanged("Color")
      ElseIf Not String.IsNullOrEmpty(m_Color) And String.IsNullOrEmpty(Value) Then
        m_Color = Value
        NotifyPropertyChanged("Color")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color)) _
                    AndAlso Not Value.Equals(m_Color) Then
        m_Color = Value
        NotifyPropertyChanged("Color")
      End If
    End Set
  End Property

  ''' <summary>
  ''' ItemType
  ''' </summary>
  Public Property ItemType() As String
    Get
      Return m_ItemType
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemType) Then
        m_ItemType = Value
        NotifyPropertyChanged("ItemType")
      ElseIf Not String.IsNullOrEmpty(m_ItemType) And String.IsNullOrEmpty(Value) Then
        m_ItemType = Value
        NotifyPropertyChanged("ItemType")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemType)) _
                    AndAlso Not Value.Equals(m_ItemType) Then
        m_ItemType = Value
        NotifyPropertyChanged("ItemType")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Dept
  ''' </summary>
  Public Property Dept() As String
    Get
      Return m_Dept
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept) Then
        m_Dept = Value
        NotifyPropertyChanged("Dept")
      ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(Value) Then
        m_Dept = Value
        NotifyPropertyChanged("Dept")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept)) _
                    AndAlso Not Value.Equals(m_Dept) Then
        m_Dept = Value
        NotifyPropertyChanged("Dept")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Category
  ''' </summary>
  Public Property Category() As String
    Get
      Return m_Category
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category) Then
        m_Category = Value
        NotifyPropertyChanged("Category")
      ElseIf Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(Value) Then
        m_Category = Value
        NotifyPropertyChanged("Category")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Category)) _
                    AndAlso Not Value.Equals(m_Category) Then
        m_Category = Value
        NotifyPropertyChanged("Category")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Sub_Category
  ''' </summary>
  Public Property Sub_Category() As String
    Get
      Return m_Sub_Category
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Sub_Category) Then
        m_Sub_Category = Value
        NotifyPropertyChanged("Sub_Category")
      ElseIf Not String.IsNullOrEmpty(m_Sub_Category) And String.IsNullOrEmpty(Value) Then
        m_Sub_Category = Value
        NotifyPropertyChanged("Sub_Category")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sub_Category)) _
                    AndAlso Not Value.Equals(m_Sub_Category) Then
        m_Sub_Category = Value
        NotifyPropertyChanged("Sub_Category")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Reg_Price_NR
  ''' </summary>
  Public Property Reg_Price_NR() As Decimal?
    Get
      If Not m_Reg_Price_NR.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Reg_Price_NR.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      ' Decimal equality ignores scale. With 2.5 stored, setting 2.50 compares equal, so the
      ' trailing zero is not taken, no change is raised and the getter keeps returning 2.5. The
      ' same holds for every Decimal? property here, such as Amnt_NR, the tare weights and
      ' Target_Margin_NR.
      If (Value.HasValue And Not m_Reg_Price_NR.HasValue) Or
         (m_Reg_Price_NR.HasValue And Not Value.HasValue) Then

        m_Reg_Price_NR = Value
        NotifyPropertyChanged("Reg_Price_NR")

      ElseIf Value.HasValue AndAlso m_Reg_Price_NR.HasValue AndAlso Not Value.Equals(m_Reg_Price_NR) Then
        m_Reg_Price_NR = Value
        NotifyPropertyChanged("Reg_Price_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Amnt_NR
  ''' </summary>
  Public Property Amnt_NR() As Decimal?
    Get
      If Not m_Amnt_NR.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Amnt_NR.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Amnt_NR.HasValue) Or
         (m_Amnt_NR.HasValue And Not Value.HasValue) Then

        m_Amnt_NR = Value
        NotifyPropertyChanged("Amnt_NR")

      ElseIf Value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not Value.Equals(m_Amnt_NR) Then
        m_Amnt_NR = Value
        NotifyPropertyChanged("Amnt_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' PriceChange_DT
  ''' </summary>
  Public Property PriceChange_DT() As Date?
    Get
      If Not m_PriceChange_DT.HasValue Then
        Return Nothing
      Else
        Return New Date?(m_PriceChange_DT.Value)
      End If
    End Get
    Set(ByVal Value As Date?)
      If (Value.HasValue And Not m_PriceChange_DT.HasValue) Or
         (m_PriceChange_DT.HasValue And Not Value.HasValue) Then

        m_PriceChange_DT = Value
        NotifyPropertyChanged("PriceChange_DT")

      ElseIf Value.HasValue AndAlso m_PriceChange_DT.HasValue AndAlso Not Value.Equals(m_PriceChange_DT) Then
        m_PriceChange_DT = Value
        NotifyPropertyChanged("PriceChange_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' PriceEnd_DT
  ''' </summary>
  Public Property PriceEnd_DT() As Date?
    Get
      If Not m_PriceEnd_DT.HasValue Then
        Return Nothing
      Else
        Return New Date?(m_PriceEnd_DT.Value)
      End If
    End Get
    Set(ByVal Value As Date?)
      If (Value.HasValue And Not m_PriceEnd_DT.HasValue) Or
         (m_PriceEnd_DT.HasValue And Not Value.HasValue) Then

        m_PriceEnd_DT = Value
        NotifyPropertyChanged("PriceEnd_DT")

      ElseIf Value.HasValue AndAlso m_PriceEnd_DT.HasValue AndAlso Not Value.Equals(m_PriceEnd_DT) Then
        m_PriceEnd_DT = Value
        NotifyPropertyChanged("PriceEnd_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Mix_Name_TX
  ''' </summary>
  Public Property Mix_Name_TX() As String
    Get
      Return m_Mix_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mix_Name_TX) Then
        m_Mix_Name_TX = Value
        NotifyPropertyChanged("Mix_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Mix_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Mix_Name_TX = Value
        NotifyPropertyChanged("Mix_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mix_Name_TX)) _
                    AndAlso Not Value.Equals(m_Mix_Name_TX) Then
        m_Mix_Name_TX = Value
        NotifyPropertyChanged("Mix_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' UPC
  ''' </summary>
  Public Property UPC() As String
    Get
      Return m_UPC
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC) Then
        m_UPC = Value
        NotifyPropertyChanged("UPC")
      ElseIf Not String.IsNullOrEmpty(m_UPC) And String.IsNullOrEmpty(Value) Then
        m_UPC = Value
        NotifyPropertyChanged("UPC")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC)) _
                    AndAlso Not Value.Equals(m_UPC) Then
        m_UPC = Value
        NotifyPropertyChanged("UPC")
      End If
    End Set
  End Property

  ''' <summary>
  ''' PLU
  ''' </summary>
  Public Property PLU() As String
    Get
      Return m_PLU
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PLU) Then
        m_PLU = Value
        NotifyPropertyChanged("PLU")
      ElseIf Not String.IsNullOrEmpty(m_PLU) And String.IsNullOrEmpty(Value) Then
        m_PLU = Value
        NotifyPropertyChanged("PLU")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PLU)) _
                    AndAlso Not Value.Equals(m_PLU) Then
        m_PLU = Value
        NotifyPropertyChanged("PLU")
      End If
    End Set
  End Property

  ''' <summary>
  ''' AutoSku
  ''' </summary>
  Public Property AutoSku() As String
    Get
      Return m_AutoSku
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_AutoSku) Then
        m_AutoSku = Value
        NotifyPropertyChanged("AutoSku")
      ElseIf Not String.IsNullOrEmpty(m_AutoSku) And String.IsNullOrEmpty(Value) Then
        m_AutoSku = Value
        NotifyPropertyChanged("AutoSku")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_AutoSku)) _
                    AndAlso Not Value.Equals(m_AutoSku) Then
        m_AutoSku = Value
        NotifyPropertyChanged("AutoSku")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Ref_Custom_ID
  ''' </summary>
  Public Property Ref_Custom_ID() As Decimal?
    Get
      If Not m_Ref_Custom_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Ref_Custom_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Ref_Custom_ID.HasValue) Or
         (m_Ref_Custom_ID.HasValue And Not Value.HasValue) Then

        m_Ref_Custom_ID = Value
        NotifyPropertyChanged("Ref_Custom_ID")

      ElseIf Value.HasValue AndAlso m_Ref_Custom_ID.HasValue AndAlso Not Value.Equals(m_Ref_Custom_ID) Then
        m_Ref_Custom_ID = Value
        NotifyPropertyChanged("Ref_Custom_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Custom
  ''' </summary>
  Public Property Custom() As String
    Get
      Return m_Custom
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Custom) Then
        m_Custom = Value
        NotifyPropertyChanged("Custom")
      ElseIf Not String.IsNullOrEmpty(m_Custom) And String.IsNullOrEmpty(Value) Then
        m_Custom = Value
        NotifyPropertyChanged("Custom")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Custom)) _
                    AndAlso Not Value.Equals(m_Custom) Then
        m_Custom = Value
        NotifyPropertyChanged("Custom")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Unit_Name_TX
  ''' </summary>
  Public Property Unit_Name_TX() As String
    Get
      Return m_Unit_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
        m_Unit_Name_TX = Value
        NotifyPropertyChanged("Unit_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Unit_Name_TX = Value
        NotifyPropertyChanged("Unit_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX)) _
                    AndAlso Not Value.Equals(m_Unit_Name_TX) Then
        m_Unit_Name_TX = Value
        NotifyPropertyChanged("Unit_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Mfg_Type_Name_TX
  ''' </summary>
  Public Property Mfg_Type_Name_TX() As String
    Get
      Return m_Mfg_Type_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mfg_Type_Name_TX) Then
        m_Mfg_Type_Name_TX = Value
        NotifyPropertyChanged("Mfg_Type_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Mfg_Type_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Mfg_Type_Name_TX = Value
        NotifyPropertyChanged("Mfg_Type_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mfg_Type_Name_TX)) _
                    AndAlso Not Value.Equals(m_Mfg_Type_Name_TX) Then
        m_Mfg_Type_Name_TX = Value
        NotifyPropertyChanged("Mfg_Type_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Mfg_Type_CD
  ''' </summary>
  Public Property Mfg_Type_CD() As Decimal?
    Get
      If Not m_Mfg_Type_CD.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Mfg_Type_CD.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      ' Mfg_Type_CD and Mfg_Type_Name_TX are separate columns, and changing the code does not
      ' refresh the name, nor the other way round.
      If (Value.HasValue And Not m_Mfg_Type_CD.HasValue) Or
         (m_Mfg_Type_CD.HasValue And Not Value.HasValue) Then

        m_Mfg_Type_CD = Value
        NotifyPropertyChanged("Mfg_Type_CD")

      ElseIf Value.HasValue AndAlso m_Mfg_Type_CD.HasValue AndAlso Not Value.Equals(m_Mfg_Type_CD) Then
        m_Mfg_Type_CD = Value
        NotifyPropertyChanged("Mfg_Type_CD")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Deposit_Item_ID
  ''' </summary>
  Public Property Deposit_Item_ID() As Decimal?
    Get
      If Not m_Deposit_Item_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Deposit_Item_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      ' Deposit_Item_ID and Deposit_Item_Name_TX are not kept in step here, so a dto can carry an
      ' ID with a stale or empty name if the caller updates only one of them.
      If (Value.HasValue And Not m_Deposit_Item_ID.HasValue) Or
         (m_Deposit_Item_ID.HasValue And Not Value.HasValue) Then

        m_Deposit_Item_ID = Value
        NotifyPropertyChanged("Deposit_Item_ID")

      ElseIf Value.HasValue AndAlso m_Deposit_Item_ID.HasValue AndAlso Not Value.Equals(m_Deposit_Item_ID) Then
        m_Deposit_Item_ID = Value
        NotifyPropertyChanged("Deposit_Item_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Tax1_ID
  ''' </summary>
  Public Property Tax1_ID() As Decimal?
    Get
      If Not m_Tax1_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Tax1_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Tax1_ID.HasValue) Or
         (m_Tax1_ID.HasValue And Not Value.HasValue) Then

        m_Tax1_ID = Value
        NotifyPropertyChanged("Tax1_ID")

      ElseIf Value.HasValue AndAlso m_Tax1_ID.HasValue AndAlso Not Value.Equals(m_Tax1_ID) Then
        m_Tax1_ID = Value
        NotifyPropertyChanged("Tax1_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Tax2_ID
  ''' </summary>
  Public Property Tax2_ID() As Decimal?
    Get
      If Not m_Tax2_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Tax2_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Tax2_ID.HasValue) Or
         (m_Tax2_ID.HasValue And Not Value.HasValue) Then

        m_Tax2_ID = Value
        NotifyPropertyChanged("Tax2_ID")

      ElseIf Value.HasValue AndAlso m_Tax2_ID.HasValue AndAlso Not Value.Equals(m_Tax2_ID) Then
        m_Tax2_ID = Value
        NotifyPropertyChanged("Tax2_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Tax3_ID
  ''' </summary>
  Public Property Tax3_ID() As Decimal?
    Get
      If Not m_Tax3_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Tax3_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Tax3_ID.HasValue) Or
         (m_Tax3_ID.HasValue And Not Value.HasValue) Then

        m_Tax3_ID = Value
        NotifyPropertyChanged("Tax3_ID")

      ElseIf Value.HasValue AndAlso m_Tax3_ID.HasValue AndAlso Not Value.Equals(m_Tax3_ID) Then
        m_Tax3_ID = Value
        NotifyPropertyChanged("Tax3_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Deposit_Item_Name_TX
  ''' </summary>
  Public Property Deposit_Item_Name_TX() As String
    Get
      Return m_Deposit_Item_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Deposit_Item_Name_TX) Then
        m_Deposit_Item_Name_TX = Value
        NotifyPropertyChanged("Deposit_Item_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Deposit_Item_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Deposit_Item_Name_TX = Value
        NotifyPropertyChanged("Deposit_Item_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Deposit_Item_Name_TX)) _
                    AndAlso Not Value.Equals(m_Deposit_Item_Name_TX) Then
        m_Deposit_Item_Name_TX = Value
        NotifyPropertyChanged("Deposit_Item_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Inventory_Qty_NR
  ''' </summary>
  Public Property Inventory_Qty_NR() As Decimal?
    Get
      If Not m_Inventory_Qty_NR.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Inventory_Qty_NR.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      ' Example: Inventory_Qty_NR at 5 set to -3 takes the ElseIf branch, since both hold values
      ' and they differ, so -3 is stored and raised. Setting -3 again is ignored.
      If (Value.HasValue And Not m_Inventory_Qty_NR.HasValue) Or
         (m_Inventory_Qty_NR.HasValue And Not Value.HasValue) Then

        m_Inventory_Qty_NR = Value
        NotifyPropertyChanged("Inventory_Qty_NR")

      ElseIf Value.HasValue AndAlso m_Inventory_Qty_NR.HasValue AndAlso Not Value.Equals(m_Inventory_Qty_NR) Then
        m_Inventory_Qty_NR = Value
        NotifyPropertyChanged("Inventory_Qty_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Average_Margin_Cost_NR
  ''' </summary>
  Public Property Average_Margin_Cost_NR() As Decimal?
    Get
      If Not m_Average_Margin_Cost_NR.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Average_Margin_Cost_NR.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Average_Margin_Cost_NR.HasValue) Or
         (m_Average_Margin_Cost_NR.HasValue And Not Value.HasValue) Then

        m_Average_Margin_Cost_NR = Value
        NotifyPropertyChanged("Average_Margin_Cost_NR")

      ElseIf Value.HasValue AndAlso m_Average_Margin_Cost_NR.HasValue AndAlso Not Value.Equals(m_Average_Margin_Cost_NR) Then
        m_Average_Margin_Cost_NR = Value
        NotifyPropertyChanged("Average_Margin_Cost_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Catalog_Margin_Cost_NR
  ''' </summary>
  Public Property Catalog_Margin_Cost_NR() As Decimal?
    Get
      If Not m_Catalog_Margin_Cost_NR.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Catalog_Margin_Cost_NR.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Catalog_Margin_Cost_NR.HasValue) Or
         (m_Catalog_Margin_Cost_NR.HasValue And Not Value.HasValue) Then

        m_Catalog_Margin_Cost_NR = Value
        NotifyPropertyChanged("Catalog_Margin_Cost_NR")

      ElseIf Value.HasValue AndAlso m_Catalog_Margin_Cost_NR.HasValue AndAlso Not Value.Equals(m_Catalog_Margin_Cost_NR) Then
        m_Catalog_Margin_Cost_NR = Value
        NotifyPropertyChanged("Catalog_Margin_Cost_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Discontinued_YN
  ''' </summary>
  Public Property Discontinued_YN() As String
    Get
      Return m_Discontinued_YN
    End Get
    Set(ByVal Value As String)
      ' Discontinued_YN does not affect IsDeleted or Activ_YN. A discontinued item is still sent
      ' by GetDto with whatever those two hold.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
        m_Discontinued_YN = Value
        NotifyPropertyChanged("Discontinued_YN")
      ElseIf Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(Value) Then
        m_Discontinued_YN = Value
        NotifyPropertyChanged("Discontinued_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Discontinued_YN)) _
                    AndAlso Not Value.Equals(m_Discontinued_YN) Then
        m_Discontinued_YN = Value
        NotifyPropertyChanged("Discontinued_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' TransmitToScale_YN
  ''' </summary>
  Public Property TransmitToScale_YN() As String
    Get
      Return m_TransmitToScale_YN
    End Get
    Set(ByVal Value As String)
      ' Nothing in this class acts on TransmitToScale_YN; setting it changes only the stored text
      ' and raises a change, and it travels through the dto like any other column.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_TransmitToScale_YN) Then
        m_TransmitToScale_YN = Value
        NotifyPropertyChanged("TransmitToScale_YN")
      ElseIf Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(Value) Then
        m_TransmitToScale_YN = Value
        NotifyPropertyChanged("TransmitToScale_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_TransmitToScale_YN)) _
                    AndAlso Not Value.Equals(m_TransmitToScale_YN) Then
        m_TransmitToScale_YN = Value
        NotifyPropertyChanged("TransmitToScale_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' CalculateQtyFromPrice_YN
  ''' </summary>
  Public Property CalculateQtyFromPrice_YN() As String
    Get
      Return m_CalculateQtyFromPrice_YN
    End Get
    Set(ByVal Value As String)
      ' CalculateQtyFromPrice_YN drives no calculation here. Setting it leaves Amnt_NR,
      ' Reg_Price_NR and Inventory_Qty_NR as they are.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) Then
        m_CalculateQtyFromPrice_YN = Value
        NotifyPropertyChanged("CalculateQtyFromPrice_YN")
      ElseIf Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) And String.IsNullOrEmpty(Value) Then
        m_CalculateQtyFromPrice_YN = Value
        NotifyPropertyChanged("CalculateQtyFromPrice_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN)) _
                    AndAlso Not Value.Equals(m_CalculateQtyFromPrice_YN) Then
        m_CalculateQtyFromPrice_YN = Value
        NotifyPropertyChanged("CalculateQtyFromPrice_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' SendSpecialPrices_YN
  ''' </summary>
  Public Property SendSpecialPrices_YN() As String
    Get
      Return m_SendSpecialPrices_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SendSpecialPrices_YN) Then
        m_SendSpecialPrices_YN = Value
        NotifyPropertyChanged("SendSpecialPrices_YN")
      ElseIf Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) And String.IsNullOrEmpty(Value) Then
        m_SendSpecialPrices_YN = Value
        NotifyPropertyChanged("SendSpecialPrices_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SendSpecialPrices_YN)) _
                    AndAlso Not Value.Equals(m_SendSpecialPrices_YN) Then
        m_SendSpecialPrices_YN = Value
        NotifyPropertyChanged("SendSpecialPrices_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' PLU_TX
  ''' </summary>
  Public Property PLU_TX() As String
    Get
      Return m_PLU_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PLU_TX) Then
        m_PLU_TX = Value
        NotifyPropertyChanged("PLU_TX")
      ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(Value) Then
        m_PLU_TX = Value
        NotifyPropertyChanged("PLU_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX)) _
                    AndAlso Not Value.Equals(m_PLU_TX) Then
        m_PLU_TX = Value
        NotifyPropertyChanged("PLU_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Override_Desc_YN
  ''' </summary>
  Public Property Override_Desc_YN() As String
    Get
      Return m_Override_Desc_YN
    End Get
    Set(ByVal Value As String)
      ' Override_Desc_YN does not choose which description GetDto sends. Desc_TX and Scale_Desc_TX
      ' are both mapped to the dto exactly as stored, whatever this flag holds.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Override_Desc_YN) Then
        m_Override_Desc_YN = Value
        NotifyPropertyChanged("Override_Desc_YN")
      ElseIf Not String.IsNullOrEmpty(m_Override_Desc_YN) And String.IsNullOrEmpty(Value) Then
        m_Override_Desc_YN = Value
        NotifyPropertyChanged("Override_Desc_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Override_Desc_YN)) _
                    AndAlso Not Value.Equals(m_Override_Desc_YN) Then
        m_Override_Desc_YN = Value
        NotifyPropertyChanged("Override_Desc_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Scale_Desc_TX
  ''' </summary>
  Public Property Scale_Desc_TX() As String
    Get
      Return m_Scale_Desc_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Scale_Desc_TX) Then
        m_Scale_Desc_TX = Value
        NotifyPropertyChanged("Scale_Desc_TX")
      ElseIf Not String.IsNullOrEmpty(m_Scale_Desc_TX) And String.IsNullOrEmpty(Value) Then
        m_Scale_Desc_TX = Value
        NotifyPropertyChanged("Scale_Desc_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Scale_Desc_TX)) _
                    AndAlso Not Value.Equals(m_Scale_Desc_TX) Then
        m_Scale_Desc_TX = Value
        NotifyPropertyChanged("Scale_Desc_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Wrapped_Tare_Wght_NR
  ''' </summary>
  Public Property Wrapped_Tare_Wght_NR() As Decimal?
    Get
      If Not m_Wrapped_Tare_Wght_NR.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Wrapped_Tare_Wght_NR.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Wrapped_Tare_Wght_NR.HasValue) Or
         (m_Wrapped_Tare_Wght_NR.HasValue And Not Value.HasValue) Then

        m_Wrapped_Tare_Wght_NR = Value
        NotifyPropertyChanged("Wrapped_Tare_Wght_NR")

      ElseIf Value.HasValue AndAlso m_Wrapped_Tare_Wght_NR.HasValue AndAlso Not Value.Equals(m_Wrapped_Tare_Wght_NR) Then
        m_Wrapped_Tare_Wght_NR = Value
        NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Unwrapped_Tare_Wght_NR
  ''' </summary>
  Public Property Unwrapped_Tare_Wght_NR() As Decimal?
    Get
      If Not m_Unwrapped_Tare_Wght_NR.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Unwrapped_Tare_Wght_NR.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Unwrapped_Tare_Wght_NR.HasValue) Or
         (m_Unwrapped_Tare_Wght_NR.HasValue And Not Value.HasValue) Then

        m_Unwrapped_Tare_Wght_NR = Value
        NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")

      ElseIf Value.HasValue AndAlso m_Unwrapped_Tare_Wght_NR.HasValue AndAlso Not Value.Equals(m_Unwrapped_Tare_Wght_NR) Then
        m_Unwrapped_Tare_Wght_NR = Value
        NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Ingredients_TX
  ''' </summary>
  Public Property Ingredients_TX() As String
    Get
      Return m_Ingredients_TX
    End Get
    Set(ByVal Value As String)
      ' The whole ingredients text is compared by Equals, so a one-character edit anywhere in a
      ' long list is a real change and raises Ingredients_TX. The text is not trimmed, so a
      ' trailing space counts too.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ingredients_TX) Then
        m_Ingredients_TX = Value
        NotifyPropertyChanged("Ingredients_TX")
      ElseIf Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(Value) Then
        m_Ingredients_TX = Value
        NotifyPropertyChanged("Ingredients_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ingredients_TX)) _
                    AndAlso Not Value.Equals(m_Ingredients_TX) Then
        m_Ingredients_TX = Value
        NotifyPropertyChanged("Ingredients_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Ingredients_ID
  ''' </summary>
  Public Property Ingredients_ID() As Decimal?
    Get
      If Not m_Ingredients_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Ingredients_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      ' Ingredients_ID, Ingredients_TX and Store_Ingredients_TX are three separate columns.
      ' Setting the ID leaves both texts unchanged.
      If (Value.HasValue And Not m_Ingredients_ID.HasValue) Or
         (m_Ingredients_ID.HasValue And Not Value.HasValue) Then

        m_Ingredients_ID = Value
        NotifyPropertyChanged("Ingredients_ID")

      ElseIf Value.HasValue AndAlso m_Ingredients_ID.HasValue AndAlso Not Value.Equals(m_Ingredients_ID) Then
        m_Ingredients_ID = Value
        NotifyPropertyChanged("Ingredients_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Shelf_Life_TX
  ''' </summary>
  Public Property Shelf_Life_TX() As String
    Get
      Return m_Shelf_Life_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Shelf_Life_TX) Then
        m_Shelf_Life_TX = Value
        NotifyPropertyChanged("Shelf_Life_TX")
      ElseIf Not String.IsNullOrEmpty(m_Shelf_Life_TX) And String.IsNullOrEmpty(Value) Then
        m_Shelf_Life_TX = Value
        NotifyPropertyChanged("Shelf_Life_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Shelf_Life_TX)) _
                    AndAlso Not Value.Equals(m_Shelf_Life_TX) Then
        m_Shelf_Life_TX = Value
        NotifyPropertyChanged("Shelf_Life_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Product_Life_TX
  ''' </summary>
  Public Property Product_Life_TX() As String
    Get
      Return m_Product_Life_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Life_TX) Then
        m_Product_Life_TX = Value
        NotifyPropertyChanged("Product_Life_TX")
      ElseIf Not String.IsNullOrEmpty(m_Product_Life_TX) And String.IsNullOrEmpty(Value) Then
        m_Product_Life_TX = Value
        NotifyPropertyChanged("Product_Life_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Product_Life_TX)) _
                    AndAlso Not Value.Equals(m_Product_Life_TX) Then
        m_Product_Life_TX = Value
        NotifyPropertyChanged("Product_Life_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Dept_Num_ID
  ''' </summary>
  Public Property Dept_Num_ID() As Decimal?
    Get
      If Not m_Dept_Num_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Dept_Num_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Dept_Num_ID.HasValue) Or
         (m_Dept_Num_ID.HasValue And Not Value.HasValue) Then

        m_Dept_Num_ID = Value
        NotifyPropertyChanged("Dept_Num_ID")

      ElseIf Value.HasValue AndAlso m_Dept_Num_ID.HasValue AndAlso Not Value.Equals(m_Dept_Num_ID) Then
        m_Dept_Num_ID = Value
        NotifyPropertyChanged("Dept_Num_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Target_Margin_NR
  ''' </summary>
  Public Property Target_Margin_NR() As Decimal?
    Get
      If Not m_Target_Margin_NR.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Target_Margin_NR.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      ' Target_Margin_NR is stored as given and is not worked out from Average_Margin_Cost_NR,
      ' Catalog_Margin_Cost_NR or Reg_Price_NR; all four are independent columns in this class.
      If (Value.HasValue And Not m_Target_Margin_NR.HasValue) Or
         (m_Target_Margin_NR.HasValue And Not Value.HasValue) Then

        m_Target_Margin_NR = Value
        NotifyPropertyChanged("Target_Margin_NR")

      ElseIf Value.HasValue AndAlso m_Target_Margin_NR.HasValue AndAlso Not Value.Equals(m_Target_Margin_NR) Then
        m_Target_Margin_NR = Value
        NotifyPropertyChanged("Target_Margin_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Store_Ingredients_TX
  ''' </summary>
  Public Property Store_Ingredients_TX() As String
    Get
      Return m_Store_Ingredients_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Store_Ingredients_TX) Then
        m_Store_Ingredients_TX = Value
        NotifyPropertyChanged("Store_Ingredients_TX")
      ElseIf Not String.IsNullOrEmpty(m_Store_Ingredients_TX) And String.IsNullOrEmpty(Value) Then
        m_Store_Ingredients_TX = Value
        NotifyPropertyChanged("Store_Ingredients_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Ingredients_TX)) _
                    AndAlso Not Value.Equals(m_Store_Ingredients_TX) Then
        m_Store_Ingredients_TX = Value
        NotifyPropertyChanged("Store_Ingredients_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Store_Name_TX
  ''' </summary>
  Public Property Store_Name_TX() As String
    Get
      Return m_Store_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Store_Name_TX) Then
        m_Store_Name_TX = Value
        NotifyPropertyChanged("Store_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Store_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Store_Name_TX = Value
        NotifyPropertyChanged("Store_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Name_TX)) _
                    AndAlso Not Value.Equals(m_Store_Name_TX) Then
        m_Store_Name_TX = Value
        NotifyPropertyChanged("Store_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' No_Name_Overwrite_YN
  ''' </summary>
  Public Property No_Name_Overwrite_YN() As String
    Get
      Return m_No_Name_Overwrite_YN
    End Get
    Set(ByVal Value As String)
      ' "N" over Nothing counts as a change, because Nothing is empty and "N" is not. No setter
      ' here reads this flag, so Name_TX can be overwritten whatever it holds.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_No_Name_Overwrite_YN) Then
        m_No_Name_Overwrite_YN = Value
        NotifyPropertyChanged("No_Name_Overwrite_YN")
      ElseIf Not String.IsNullOrEmpty(m_No_Name_Overwrite_YN) And String.IsNullOrEmpty(Value) Then
        m_No_Name_Overwrite_YN = Value
        NotifyPropertyChanged("No_Name_Overwrite_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_No_Name_Overwrite_YN)) _
                    AndAlso Not Value.Equals(m_No_Name_Overwrite_YN) Then
        m_No_Name_Overwrite_YN = Value
        NotifyPropertyChanged("No_Name_Overwrite_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' No_Ingredients_Overwrite_YN
  ''' </summary>
  Public Property No_Ingredients_Overwrite_YN() As String
    Get
      Return m_No_Ingredients_Overwrite_YN
    End Get
    Set(ByVal Value As String)
      ' Likewise, Ingredients_TX and Store_Ingredients_TX do not consult this flag, so they accept
      ' new text whatever it holds.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) Then
        m_No_Ingredients_Overwrite_YN = Value
        NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
      ElseIf Not String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) And String.IsNullOrEmpty(Value) Then
        m_No_Ingredients_Overwrite_YN = Value
        NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN)) _
                    AndAlso Not Value.Equals(m_No_Ingredients_Overwrite_YN) Then
        m_No_Ingredients_Overwrite_YN = Value
        NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Label_Format_TX
  ''' </summary>
  Public Property Label_Format_TX() As String
    Get
      Return m_Label_Format_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Label_Format_TX) Then
        m_Label_Format_TX = Value
        NotifyPropertyChanged("Label_Format_TX")
      ElseIf Not String.IsNullOrEmpty(m_Label_Format_TX) And String.IsNullOrEmpty(Value) Then
        m_Label_Format_TX = Value
        NotifyPropertyChanged("Label_Format_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Label_Format_TX)) _
                    AndAlso Not Value.Equals(m_Label_Format_TX) Then
        m_Label_Format_TX = Value
        NotifyPropertyChanged("Label_Format_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Force_Tare_YN
  ''' </summary>
  Public Property Force_Tare_YN() As String
    Get
      Return m_Force_Tare_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Force_Tare_YN) Then
        m_Force_Tare_YN = Value
        NotifyPropertyChanged("Force_Tare_YN")
      ElseIf Not String.IsNullOrEmpty(m_Force_Tare_YN) And String.IsNullOrEmpty(Value) Then
        m_Force_Tare_YN = Value
        NotifyPropertyChanged("Force_Tare_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Force_Tare_YN)) _
                    AndAlso Not Value.Equals(m_Force_Tare_YN) Then
        m_Force_Tare_YN = Value
        NotifyPropertyChanged("Force_Tare_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Product_Group_TX
  ''' </summary>
  Public Property Product_Group_TX() As String
    Get
      Return m_Product_Group_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Group_TX) Then
        m_Product_Group_TX = Value
        NotifyPropertyChanged("Product_Group_TX")
      ElseIf Not String.IsNullOrEmpty(m_Product_Group_TX) And String.IsNullOrEmpty(Value) Then
        m_Product_Group_TX = Value
        NotifyPropertyChanged("Product_Group_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Product_Group_TX)) _
                    AndAlso Not Value.Equals(m_Product_Group_TX) Then
        m_Product_Group_TX = Value
        NotifyPropertyChanged("Product_Group_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Update_Base_Case_Costs_YN
  ''' </summary>
  Public Property Update_Base_Case_Costs_YN() As String
    Get
      Return m_Update_Base_Case_Costs_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) Then
        m_Update_Base_Case_Costs_YN = Value
        NotifyPropertyChanged("Update_Base_Case_Costs_YN")
      ElseIf Not String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) And String.IsNullOrEmpty(Value) Then
        m_Update_Base_Case_Costs_YN = Value
        NotifyPropertyChanged("Update_Base_Case_Costs_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN)) _
                    AndAlso Not Value.Equals(m_Update_Base_Case_Costs_YN) Then
        m_Update_Base_Case_Costs_YN = Value
        NotifyPropertyChanged("Update_Base_Case_Costs_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Auto_Update_Cost_YN
  ''' </summary>
  Public Property Auto_Update_Cost_YN() As String
    Get
      Return m_Auto_Update_Cost_YN
    End Get
    Set(ByVal Value As String)
      ' Setting this flag does not update any cost column. Average_Margin_Cost_NR and
      ' Catalog_Margin_Cost_NR keep their values until they are set directly.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Auto_Update_Cost_YN) Then
        m_Auto_Update_Cost_YN = Value
        NotifyPropertyChanged("Auto_Update_Cost_YN")
      ElseIf Not String.IsNullOrEmpty(m_Auto_Update_Cost_YN) And String.IsNullOrEmpty(Value) Then
        m_Auto_Update_Cost_YN = Value
        NotifyPropertyChanged("Auto_Update_Cost_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Auto_Update_Cost_YN)) _
                    AndAlso Not Value.Equals(m_Auto_Update_Cost_YN) Then
        m_Auto_Update_Cost_YN = Value
        NotifyPropertyChanged("Auto_Update_Cost_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Web_Item_YN
  ''' </summary>
  Public Property Web_Item_YN() As String
    Get
      Return m_Web_Item_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Item_YN) Then
        m_Web_Item_YN = Value
        NotifyPropertyChanged("Web_Item_YN")
      ElseIf Not String.IsNullOrEmpty(m_Web_Item_YN) And String.IsNullOrEmpty(Value) Then
        m_Web_Item_YN = Value
        NotifyPropertyChanged("Web_Item_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Item_YN)) _
                    AndAlso Not Value.Equals(m_Web_Item_YN) Then
        m_Web_Item_YN = Value
        NotifyPropertyChanged("Web_Item_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Ref_Web_Category_ID
  ''' </summary>
  Public Property Ref_Web_Category_ID() As Decimal?
    Get
      If Not m_Ref_Web_Category_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Ref_Web_Category_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If (Value.HasValue And Not m_Ref_Web_Category_ID.HasValue) Or
         (m_Ref_Web_Category_ID.HasValue And Not Value.HasValue) Then

        m_Ref_Web_Category_ID = Value
        NotifyPropertyChanged("Ref_Web_Category_ID")

      ElseIf Value.HasValue AndAlso m_Ref_Web_Category_ID.HasValue AndAlso Not Value.Equals(m_Ref_Web_Category_ID) Then
        m_Ref_Web_Category_ID = Value
        NotifyPropertyChanged("Ref_Web_Category_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Prompt_For_Description_YN
  ''' </summary>
  Public Property Prompt_For_Description_YN() As String
    Get
      Return m_Prompt_For_Description_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Prompt_For_Description_YN) Then
        m_Prompt_For_Description_YN = Value
        NotifyPropertyChanged("Prompt_For_Description_YN")
      ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Description_YN) And String.IsNullOrEmpty(Value) Then
        m_Prompt_For_Description_YN = Value
        NotifyPropertyChanged("Prompt_For_Description_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Description_YN)) _
                    AndAlso Not Value.Equals(m_Prompt_For_Description_YN) Then
        m_Prompt_For_Description_YN = Value
        NotifyPropertyChanged("Prompt_For_Description_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Store_ID
  ''' </summary>
  Public Property Store_ID() As Decimal?
    Get
      If Not m_Store_ID.HasValue Then
        Return Nothing
      Else
        Return New Decimal?(m_Store_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      ' Store_ID and Store_Name_TX are not linked; changing the ID leaves the name as it was, and
      ' both go to the dto as stored.
      If (Value.HasValue And Not m_Store_ID.HasValue) Or
         (m_Store_ID.HasValue And Not Value.HasValue) Then

        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")

      ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      End If
    End Set
  End Property

#End Region

#Region "Original Read-only Properties"
  ''' <summary>
  ''' This is the value from the last AcceptChanges. It differs from Item_ID while edits have not
  ''' yet been accepted.
  ''' </summary>
  Public ReadOnly Property OriginalItem_ID() As Decimal?
    Get
      Return Me.m_OrgItem_ID
    End Get
  End Property
  Public ReadOnly Property OriginalName_TX() As String
    Get
      Return Me.m_OrgName_TX
    End Get
  End Property
  Public ReadOnly Property OriginalDesc_TX() As String
    Get
      Return Me.m_OrgDesc_TX
    End Get
  End Property
  ''' <summary>
  ''' The Decimal? and Date? originals return the field itself instead of rebuilding a new nullable
  ''' as the current getters do; the caller gets the same value either way.
  ''' </summary>
  Public ReadOnly Property OriginalDept_ID() As Decimal?
    Get
      Return Me.m_OrgDept_ID
    End Get
  End Property
  Public ReadOnly Property OriginalCategory_ID() As Decimal?
    Get
      Return Me.m_OrgCategory_ID
    End Get
  End Property
  Public ReadOnly Property OriginalSub_Category_ID() As Decimal?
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
  Public ReadOnly Property OriginalRef_Unit_CD() As Decimal?
    Get
      Return Me.m_OrgRef_Unit_CD
    End Get
  End Property
  Public ReadOnly Property OriginalColor_ID() As Decimal?
    Get
      Return Me.m_OrgColor_ID
    End Get
  End Property
  Public ReadOnly Property OriginalMfg_ID() As Decimal?
    Get
      Return Me.m_OrgMfg_ID
    End Get
  End Property
  Public ReadOnly Property OriginalVendor_Name_TX() As String
    Get
      Return Me.m_OrgVendor_Name_TX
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
  Public ReadOnly Property OriginalCreat_DT() As Date?
    Get
      Return Me.m_OrgCreat_DT
    End Get
  End Property
  Public ReadOnly Property OriginalMod_BY() As String
    Get
      Return Me.m_OrgMod_BY
    End Get
  End Property
  Public ReadOnly Property OriginalMod_DT() As Date?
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
  ''' <summary>
  ''' Example: a dto with 3.99 is loaded and accepted, then Reg_Price_NR is set to 4.49.
  ''' Reg_Price_NR reads 4.49 and OriginalReg_Price_NR reads 3.99 until the next AcceptChanges.
  ''' </summary>
  Public ReadOnly Property OriginalReg_Price_NR() As Decimal?
    Get
      Return Me.m_OrgReg_Price_NR
    End Get
  End Property
  Public ReadOnly Property OriginalAmnt_NR() As Decimal?
    Get
      Return Me.m_OrgAmnt_NR
    End Get
  End Property
  Public ReadOnly Property OriginalPriceChange_DT() As Date?
    Get
      Return Me.m_OrgPriceChange_DT
    End Get
  End Property
  Public ReadOnly Property OriginalPriceEnd_DT() As Date?
    Get
      Return Me.m_OrgPriceEnd_DT
    End Get
  End Property
  Public ReadOnly Property OriginalMix_Name_TX() As String
    Get
      Return Me.m_OrgMix_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalUPC() As String
    Get
      Return Me.m_OrgUPC
    End Get
  End Property
  Public ReadOnly Property OriginalPLU() As String
    Get
      Return Me.m_OrgPLU
    End Get
  End Property
  Public ReadOnly Property OriginalAutoSku() As String
    Get
      Return Me.m_OrgAutoSku
    End Get
  End Property
  Public ReadOnly Property OriginalRef_Custom_ID() As Decimal?
    Get
      Return Me.m_OrgRef_Custom_ID
    End Get
  End Property
  Public ReadOnly Property OriginalCustom() As String
    Get
      Return Me.m_OrgCustom
    End Get
  End Property
  Public ReadOnly Property OriginalUnit_Name_TX() As String
    Get
      Return Me.m_OrgUnit_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalMfg_Type_Name_TX() As String
    Get
      Return Me.m_OrgMfg_Type_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalMfg_Type_CD() As Decimal?
    Get
      Return Me.m_OrgMfg_Type_CD
    End Get
  End Property
  Public ReadOnly Property OriginalDeposit_Item_ID() As Decimal?
    Get
      Return Me.m_OrgDeposit_Item_ID
    End Get
  End Property
  Public ReadOnly Property OriginalTax1_ID() As Decimal?
    Get
      Return Me.m_OrgTax1_ID
    End Get
  End Property
  Public ReadOnly Property OriginalTax2_ID() As Decimal?
    Get
      Return Me.m_OrgTax2_ID
    End Get
  End Property
  Public ReadOnly Property OriginalTax3_ID() As Decimal?
    Get
      Return Me.m_OrgTax3_ID
    End Get
  End Property
  Public ReadOnly Property OriginalDeposit_Item_Name_TX() As String
    Get
      Return Me.m_OrgDeposit_Item_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalInventory_Qty_NR() As Decimal?
    Get
      Return Me.m_OrgInventory_Qty_NR
    End Get
  End Property
  Public ReadOnly Property OriginalAverage_Margin_Cost_NR() As Decimal?
    Get
      Return Me.m_OrgAverage_Margin_Cost_NR
    End Get
  End Property
  Public ReadOnly Property OriginalCatalog_Margin_Cost_NR() As Decimal?
    Get
      Return Me.m_OrgCatalog_Margin_Cost_NR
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
  Public ReadOnly Property OriginalWrapped_Tare_Wght_NR() As Decimal?
    Get
      Return Me.m_OrgWrapped_Tare_Wght_NR
    End Get
  End Property
  Public ReadOnly Property OriginalUnwrapped_Tare_Wght_NR() As Decimal?
    Get
      Return Me.m_OrgUnwrapped_Tare_Wght_NR
    End Get
  End Property
  Public ReadOnly Property OriginalIngredients_TX() As String
    Get
      Return Me.m_OrgIngredients_TX
    End Get
  End Property
  Public ReadOnly Property OriginalIngredients_ID() As Decimal?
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
  Public ReadOnly Property OriginalDept_Num_ID() As Decimal?
    Get
      Return Me.m_OrgDept_Num_ID
    End Get
  End Property
  Public ReadOnly Property OriginalTarget_Margin_NR() As Decimal?
    Get
      Return Me.m_OrgTarget_Margin_NR
    End Get
  End Property
  Public ReadOnly Property OriginalStore_Ingredients_TX() As String
    Get
      Return Me.m_OrgStore_Ingredients_TX
    End Get
  End Property
  Public ReadOnly Property OriginalStore_Name_TX() As String
    Get
      Return Me.m_OrgStore_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalNo_Name_Overwrite_YN() As String
    Get
      Return Me.m_OrgNo_Name_Overwrite_YN
    End Get
  End Property
  Public ReadOnly Property OriginalNo_Ingredients_Overwrite_YN() As String
    Get
      Return Me.m_OrgNo_Ingredients_Overwrite_YN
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
  Public ReadOnly Property OriginalProduct_Group_TX() As String
    Get
      Return Me.m_OrgProduct_Group_TX
    End Get
  End Property
  Public ReadOnly Property OriginalUpdate_Base_Case_Costs_YN() As String
    Get
      Return Me.m_OrgUpdate_Base_Case_Costs_YN
    End Get
  End Property
  Public ReadOnly Property OriginalAuto_Update_Cost_YN() As String
    Get
      Return Me.m_OrgAuto_Update_Cost_YN
    End Get
  End Property
  Public ReadOnly Property OriginalWeb_Item_YN() As String
    Get
      Return Me.m_OrgWeb_Item_YN
    End Get
  End Property
  Public ReadOnly Property OriginalRef_Web_Category_ID() As Decimal?
    Get
      Return Me.m_OrgRef_Web_Category_ID
    End Get
  End Property
  Public ReadOnly Property OriginalPrompt_For_Description_YN() As String
    Get
      Return Me.m_OrgPrompt_For_Description_YN
    End Get
  End Property
  ''' <summary>
  ''' A caller can find changed columns by comparing each Original... value with its current
  ''' property. For strings that comparison must treat Nothing and "" alike, since either form may
  ''' be held on both sides.
  ''' </summary>
  Public ReadOnly Property OriginalStore_ID() As Decimal?
    Get
      Return Me.m_OrgStore_ID
    End Get
  End Property
#End Region

#Region "Base Overrides and Abstract Method Implementations"
  ''' <summary>
  ''' Item_ID is boxed here. An unset Item_ID boxes to Nothing, so every object without an Item_ID
  ''' reports the same Nothing key.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      ' Example: Item_ID 10 accepted and then set to 12: PkId reads 12 while OriginalItem_ID still
      ' reads 10, because PkId goes through the current getter rather than the Org set.
      Return Item_ID
    End Get
  End Property

#End Region

#Region "DTO Conversion"
  ''' <summary>
  ''' This overload accepts the load, so the loaded values also become the Original... values.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ItemPriceCheck)
    ' A caller that wants to reload without moving the Original... values must call the
    ' two-argument form with False instead.
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' Values go through the property setters, not straight into the fields, so the setter rules
  ''' apply. A dto string that is Nothing or "" does not replace a current Nothing or "". A decimal
  ''' that differs only in scale is not taken. Each real change raises its property change between
  ''' StartDataLoad and EndDataLoad. If dto is Nothing, the method throws at the first member read,
  ''' after StartDataLoad has run and before EndDataLoad.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ItemPriceCheck, Accept As Boolean)
    StartDataLoad()

    'set the dto to the local object
    m_Dto = dto

    ' DtoGUID and IsDeleted are read from the dto, but IsInserted and HasChanges are not. GetDto
    ' writes those two flags, and this method ignores them on the way back in.
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    ' Item_ID is loaded before the other columns, so PkId already reports the dto's key while
    ' those columns raise their changes.
    Item_ID = dto.Item_ID
    ' Reload example: with Name_TX "Milk" and a dto holding Nothing, the setter stores Nothing and
    ' raises, so a reload can clear a value. With Name_TX Nothing and a dto holding "", nothing
    ' changes and the field stays Nothing.
    Name_TX = dto.Name_TX
    Desc_TX = dto.Desc_TX
    Dept_ID = dto.Dept_ID
    Category_ID = dto.Category_ID
    Sub_Category_ID = dto.Sub_Category_ID
    Style_TX = dto.Style_TX
    Size_TX = dto.Size_TX
    Ref_Unit_CD = dto.Ref_Unit_CD
    Color_ID = dto.Color_ID
    Mfg_ID = dto.Mfg_ID
    Vendor_Name_TX = dto.Vendor_Name_TX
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
    Creat_DT = dto.Creat_DT
    Mod_BY = dto.Mod_BY
    Mod_DT = dto.Mod_DT
    Activ_YN = dto.Activ_YN
    UPC_TX = dto.UPC_TX
    Me.Color = dto.Color
    ItemType = dto.ItemType
    Me.Dept = dto.Dept
    Me.Category = dto.Category
    Sub_Category = dto.Sub_Category
    ' Reload example: the object holds 3.99 and the dto 4.49, so the setter stores 4.49 and
    ' raises. With Accept True, OriginalReg_Price_NR also reads 4.49 once the load ends.
    Reg_Price_NR = dto.Reg_Price_NR
    Amnt_NR = dto.Amnt_NR
    PriceChange_DT = dto.PriceChange_DT
    PriceEnd_DT = dto.PriceEnd_DT
    Mix_Name_TX = dto.Mix_Name_TX
    Me.UPC = dto.UPC
    PLU = dto.PLU
    AutoSku = dto.AutoSku
    Ref_Custom_ID = dto.Ref_Custom_ID
    Custom = dto.Custom
    Unit_Name_TX = dto.Unit_Name_TX
    Mfg_Type_Name_TX = dto.Mfg_Type_Name_TX
    Mfg_Type_CD = dto.Mfg_Type_CD
    Deposit_Item_ID = dto.Deposit_Item_ID
    Tax1_ID = dto.Tax1_ID
    Tax2_ID = dto.Tax2_ID
    Tax3_ID = dto.Tax3_ID
    Deposit_Item_Name_TX = dto.Deposit_Item_Name_TX
    Inventory_Qty_NR = dto.Inventory_Qty_NR
    Average_Margin_Cost_NR = dto.Average_Margin_Cost_NR
    Catalog_Margin_Cost_NR = dto.Catalog_Margin_Cost_NR
    Discontinued_YN = dto.Discontinued_YN
    TransmitToScale_YN = dto.TransmitToScale_YN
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
    Store_Ingredients_TX = dto.Store_Ingredients_TX
    Store_Name_TX = dto.Store_Name_TX
    No_Name_Overwrite_YN = dto.No_Name_Overwrite_YN
    No_Ingredients_Overwrite_YN = dto.No_Ingredients_Overwrite_YN
    Label_Format_TX = dto.Label_Format_TX
    Force_Tare_YN = dto.Force_Tare_YN
    Product_Group_TX = dto.Product_Group_TX
    Update_Base_Case_Costs_YN = dto.Update_Base_Case_Costs_YN
    Auto_Update_Cost_YN = dto.Auto_Update_Cost_YN
    Web_Item_YN = dto.Web_Item_YN
    Ref_Web_Category_ID = dto.Ref_Web_Category_ID
    Prompt_For_Description_YN = dto.Prompt_For_Description_YN
    ' A column added to the class must be loaded alongside these lines, above EndDataLoad, so its
    ' setter runs inside the load bracket and its value is in place before AcceptChanges copies
    ' the Org set.
    Store_ID = dto.Store_ID

    EndDataLoad()
    ' AcceptChanges runs after EndDataLoad, so the Org snapshot takes the fully loaded values.
    ' With Accept False the Original... properties keep their earlier values, and the gap between
    ' loaded and original values stays visible.
    If Accept Then AcceptChanges()
    ' Child dtos load after the acceptance step, and they load whether or not Accept is True.
    LoadDataInChildDtos()

  End Sub

  ''' <summary>
  ''' The dto is built from the current values, not the Original... ones. Each call creates a new
  ''' dto and repoints m_Dto at it, so a dto returned earlier does not follow later changes to this
  ''' object.
  ''' </summary>
  Public Function GetDto() As PosCommon.dtoV_ItemPriceCheck
    ' Load a new dto with this object's current data

    ' Ensure that dto is new (no reference to old data)	
    ' without do we have issues of stale static data
    m_Dto = New PosCommon.dtoV_ItemPriceCheck()

    ' Map data to dto
    m_Dto.DtoGUID = DtoGUID
    ' IsDeleted is copied whatever the other two flags are, so an object that is both deleted and
    ' inserted sends both flags set.
    m_Dto.IsDeleted = IsDeleted

    ' Inserted takes precedence over changed. An inserted object that was edited afterwards sends
    ' only IsInserted True, and HasChanges is set only for objects that are not inserted. Neither
    ' flag is ever assigned False here, so an unset flag keeps whatever the new dto starts with.
    If IsInserted Then
      ' Example: an object created and then edited has IsInserted True, so only that flag is
      ' written. HasChanges on the dto is left as the new dto started, whatever the object's
      ' HasChanges says.
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      ' For an object that is not inserted, HasChanges decides the flag. When it is False as well,
      ' neither flag is written, so of these three flags only IsDeleted is set from the object.
      m_Dto.HasChanges = True
    End If
    
    ' The getters return stored values unchanged, so an empty string goes out as whichever of ""
    ' or Nothing is held.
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
    m_Dto.Rain_Check_YN = Rain_Check_YN
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Activ_YN = Activ_YN
    m_Dto.UPC_TX = UPC_TX
    m_Dto.Color = Me.Color
    m_Dto.ItemType = ItemType
    m_Dto.Dept = Me.Dept
    m_Dto.Category = Me.Category
    m_Dto.Sub_Category = Sub_Category
    ' The current price goes out: with OriginalReg_Price_NR 3.99 and Reg_Price_NR 4.49, the dto
    ' carries 4.49, and the accepted 3.99 is not sent.
    m_Dto.Reg_Price_NR = Reg_Price_NR
    m_Dto.Amnt_NR = Amnt_NR
    m_Dto.PriceChange_DT = PriceChange_DT
    m_Dto.PriceEnd_DT = PriceEnd_DT
    m_Dto.Mix_Name_TX = Mix_Name_TX
    m_Dto.UPC = Me.UPC
    m_Dto.PLU = PLU
    m_Dto.AutoSku = AutoSku
    m_Dto.Ref_Custom_ID = Ref_Custom_ID
    m_Dto.Custom = Custom
    m_Dto.Unit_Name_TX = Unit_Name_TX
    m_Dto.Mfg_Type_Name_TX = Mfg_Type_Name_TX
    m_Dto.Mfg_Type_CD = Mfg_Type_CD
    m_Dto.Deposit_Item_ID = Deposit_Item_ID
    m_Dto.Tax1_ID = Tax1_ID
    m_Dto.Tax2_ID = Tax2_ID
    m_Dto.Tax3_ID = Tax3_ID
    m_Dto.Deposit_Item_Name_TX = Deposit_Item_Name_TX
    m_Dto.Inventory_Qty_NR = Inventory_Qty_NR
    m_Dto.Average_Margin_Cost_NR = Average_Margin_Cost_NR
    m_Dto.Catalog_Margin_Cost_NR = Catalog_Margin_Cost_NR
    m_Dto.Discontinued_YN = Discontinued_YN
    m_Dto.TransmitToScale_YN = TransmitToScale_YN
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
    m_Dto.Store_Ingredients_TX = Store_Ingredients_TX
    m_Dto.Store_Name_TX = Store_Name_TX
    m_Dto.No_Name_Overwrite_YN = No_Name_Overwrite_YN
    m_Dto.No_Ingredients_Overwrite_YN = No_Ingredients_Overwrite_YN
    m_Dto.Label_Format_TX = Label_Format_TX
    m_Dto.Force_Tare_YN = Force_Tare_YN
    m_Dto.Product_Group_TX = Product_Group_TX
    m_Dto.Update_Base_Case_Costs_YN = Update_Base_Case_Costs_YN
    m_Dto.Auto_Update_Cost_YN = Auto_Update_Cost_YN
    m_Dto.Web_Item_YN = Web_Item_YN
    m_Dto.Ref_Web_Category_ID = Ref_Web_Category_ID
    m_Dto.Prompt_For_Description_YN = Prompt_For_Description_YN
    ' Store_ID is the last mapped column, so GetChildDtos below finds m_Dto fully filled; a new
    ' column belongs above this point.
    m_Dto.Store_ID = Store_ID
    ' This runs after every field is mapped and after m_Dto already points at the new dto.
    GetChildDtos()
    ' The returned dto is the same instance m_Dto refers to until the next GetDto or
    ' LoadDataFromDto. A caller that changes it afterwards also changes what m_Dto points at.
    Return m_Dto
  End Function

#End Region

  ''' <summary>
  ''' The clone starts with no ParentList, so CancelEdit on the clone removes it from no list.
  ''' GetClone itself calls no AcceptChanges, so the clone's Original... values are not taken from
  ''' the source: a source accepted at Reg_Price_NR 3.99 does not pass 3.99 on to
  ''' OriginalReg_Price_NR of its clone.
  ''' </summary>
  Public Function GetClone() As V_ItemPriceCheck
    ' The copy gets a new DtoGUID, so it is not tied to its source's dto identity, while Item_ID
    ' and therefore PkId are the same as the source. It is built with the parameterless
    ' constructor, so LoadNew runs, and then filled through the public setters, whose empty and
    ' equality rules apply against whatever LoadNew left. ParentList, IsDeleted, m_Dto, the Old
    ' snapshot and the Org values are not copied.
    Return New V_ItemPriceCheck() With {.DtoGUID = Guid.NewGuid(), _
                                        .Item_ID = Item_ID, _
                                        .Name_TX = Name_TX, _
                                        .Desc_TX = Desc_TX, _
                                        .Dept_ID = Dept_ID, _
                                        .Category_ID = Category_ID, _
                                        .Sub_Category_ID = Sub_Category_ID, _
                                        .Style_TX = Style_TX, _
                                        .Size_TX = Size_TX, _
                                        .Ref_Unit_CD = Ref_Unit_CD, _
                                        .Color_ID = Color_ID, _
                                        .Mfg_ID = Mfg_ID, _
                                        .Vendor_Name_TX = Vendor_Name_TX, _
                                        .Ref_Item_CD = Ref_Item_CD, _
                                        .Image_Url_TX = Image_Url_TX, _
                                        .Tax_YN = Tax_YN, _
                                        .Fract_YN = Fract_YN, _
                                        .Prompt_For_Price_YN = Prompt_For_Price_YN, _
                                        .POS_Discountable_YN = POS_Discountable_YN, _
                                        .Variable_Weight_YN = Variable_Weight_YN, _
                                        .Food_Stamps_YN = Food_Stamps_YN, _
                                        .Rain_Check_YN = Rain_Check_YN, _
                                        .Creat_BY = Creat_BY, _
                                        .Creat_DT = Creat_DT, _
                                        .Mod_BY = Mod_BY, _
                                        .Mod_DT = Mod_DT, _
                                        .Activ_YN = Activ_YN, _
                                        .UPC_TX = UPC_TX, _
                                        .Color = Me.Color, _
                                        .ItemType = ItemType, _
                                        .Dept = Me.Dept, _
                                        .Category = Me.Category, _
                                        .Sub_Category = Sub_Category, _
                                        .Reg_Price_NR = Reg_Price_NR, _
                                        .Amnt_NR = Amnt_NR, _
                                        .PriceChange_DT = PriceChange_DT, _
                                        .PriceEnd_DT = PriceEnd_DT, _
                                        .Mix_Name_TX = Mix_Name_TX, _
                                        .UPC = Me.UPC, _
                                        .PLU = PLU, _
                                        .AutoSku = AutoSku, _
                                        .Ref_Custom_ID = Ref_Custom_ID, _
                                        .Custom = Custom, _
                                        .Unit_Name_TX = Unit_Name_TX, _
                                        .Mfg_Type_Name_TX = Mfg_Type_Name_TX, _
                                        .Mfg_Type_CD = Mfg_Type_CD, _
                                        .Deposit_Item_ID = Deposit_Item_ID, _
                                        .Tax1_ID = Tax1_ID, _
                                        .Tax2_ID = Tax2_ID, _
                                        .Tax3_ID = Tax3_ID, _
                                        .Deposit_Item_Name_TX = Deposit_Item_Name_TX, _
                                        .Inventory_Qty_NR = Inventory_Qty_NR, _
                                        .Average_Margin_Cost_NR = Average_Margin_Cost_NR, _
                                        .Catalog_Margin_Cost_NR = Catalog_Margin_Cost_NR, _
                                        .Discontinued_YN = Discontinued_YN, _
                                        .TransmitToScale_YN = TransmitToScale_YN, _
                                        .CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN, _
                                        .SendSpecialPrices_YN = SendSpecialPrices_YN, _
                                        .PLU_TX = PLU_TX, _
                                        .Override_Desc_YN = Override_Desc_YN, _
                                        .Scale_Desc_TX = Scale_Desc_TX, _
                                        .Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR, _
                                        .Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR, _
                                        .Ingredients_TX = Ingredients_TX, _
                                        .Ingredients_ID = Ingredients_ID, _
                                        .Shelf_Life_TX = Shelf_Life_TX, _
                                        .Product_Life_TX = Product_Life_TX, _
                                        .Dept_Num_ID = Dept_Num_ID, _
                                        .Target_Margin_NR = Target_Margin_NR, _
                                        .Store_Ingredients_TX = Store_Ingredients_TX, _
                                        .Store_Name_TX = Store_Name_TX, _
                                        .No_Name_Overwrite_YN = No_Name_Overwrite_YN, _
                                        .No_Ingredients_Overwrite_YN = No_Ingredients_Overwrite_YN, _
                                        .Label_Format_TX = Label_Format_TX, _
                                        .Force_Tare_YN = Force_Tare_YN, _
                                        .Product_Group_TX = Product_Group_TX, _
                                        .Update_Base_Case_Costs_YN = Update_Base_Case_Costs_YN, _
                                        .Auto_Update_Cost_YN = Auto_Update_Cost_YN, _
                                        .Web_Item_YN = Web_Item_YN, _
                                        .Ref_Web_Category_ID = Ref_Web_Category_ID, _
                                        .Prompt_For_Description_YN = Prompt_For_Description_YN, _
                                        .Store_ID = Store_ID}
  End Function
End Class
