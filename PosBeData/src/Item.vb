Imports GalriVik

Partial Public Class Item
    Inherits BaseBizDataObject

#Region "    Private Variables"
    ''' <summary>
    ''' Business object for one stock item. It holds three sets of the same fields. The m_ fields
    ''' are the current values. The m_Old fields are the snapshot that BeginEdit takes and
    ''' CancelEdit restores. The m_Org fields are the values fixed by AcceptChanges and returned by
    ''' the Original properties. When a field is added, it has to be added to all three sets, to
    ''' both constructors, to the three state methods, to both dto methods and to GetClone.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' The last dto that was loaded or built. LoadDataFromDto and GetDto both overwrite it.
    ''' </summary>
    Private m_Dto As PosCommon.dtoItem

    ''' <summary>
    ''' Current value behind Item_ID. PkId reads it through the Item_ID property, so whenever this
    ''' field holds Nothing, PkId returns Nothing too. In this class it is written by the second
    ''' constructor, the Item_ID setter and CancelEdit.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Current name text. It can hold either Nothing or "", and the two stay distinct. The second
    ''' constructor stores either one as given, and the Name_TX setter never turns one into the
    ''' other, so code that reads the name has to treat both as empty.
    ''' </summary>
    Private m_Name_TX As String
    ''' <summary>
    ''' Read back unchanged by Desc_TX and copied into the dto by GetDto, so whichever empty form is
    ''' stored here, Nothing or "", is the one that goes out.
    ''' </summary>
    Private m_Desc_TX As String
    ''' <summary>
    ''' Nullable decimal ids such as this one use HasValue to mean "not set". A stored 0 is a real
    ''' value, and every setter comparison treats it as different from Nothing.
    ''' </summary>
    Private m_Category_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Kept separately from m_Category_ID. No code in this class checks that the two belong
    ''' together, so any pair of values can be stored.
    ''' </summary>
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Ref_Item_CD As String
    Private m_Ref_Custom_ID As Nullable(Of Decimal)
    Private m_Image_Url_TX As String
    ''' <summary>
    ''' Flag text behind Tax_YN. This class does not limit it to particular letters. Any string that
    ''' the setter or the second constructor receives is stored as it is.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    ''' <summary>
    ''' Creation date behind Creat_DT. The setter compares DateTime values by ticks, so the Kind
    ''' kept here is whatever the first stored value with those ticks carried.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    ''' <summary>
    ''' Changes only through the second constructor, the Mod_DT setter or CancelEdit. No other
    ''' setter in this class touches it when a field changes.
    ''' </summary>
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Deposit_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Tax1_ID to Tax3_ID here, and Tax4_ID to Tax6_ID further down, are six independent nullable
    ''' decimals. No code here compares one with another, so the same id can sit in several of them
    ''' at once.
    ''' </summary>
    Private m_Tax1_ID As Nullable(Of Decimal)
    Private m_Tax2_ID As Nullable(Of Decimal)
    Private m_Tax3_ID As Nullable(Of Decimal)
    Private m_Discontinued_YN As String
    Private m_TransmitToScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    Private m_PLU_TX As String
    Private m_Override_Desc_YN As String
    Private m_Scale_Desc_TX As String
    ''' <summary>
    ''' Tare weights are nullable decimals kept at the scale they first arrive with. The setters
    ''' compare by numeric value, so a later 0.50 does not replace a stored 0.5.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As Nullable(Of Decimal)
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Dept_Num_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Held as given. This class does no arithmetic on it and applies no range, so a negative value
    ''' or a value above 1 is stored like any other.
    ''' </summary>
    Private m_Target_Margin_NR As Nullable(Of Decimal)
    Private m_Store_Ingredients_TX As String
    Private m_Store_Name_TX As String
    Private m_No_Name_Overwrite_YN As String
    Private m_No_Ingredients_Overwrite_YN As String
    Private m_Label_Format_TX As String
    Private m_Update_Base_Case_Costs_YN As String
    Private m_Auto_Update_Cost_YN As String
    Private m_Force_Tare_YN As String
    Private m_Web_Item_YN As String
    Private m_Ref_Web_Category_ID As Nullable(Of Decimal)
    Private m_Prompt_For_Description_YN As String
    Private m_Serving_Size_Per_Container_TX As String
    Private m_Serving_Size_Name_TX As String
    Private m_Label_Format2_TX As String
    Private m_Web_Link_ID As Nullable(Of Decimal)
    Private m_Serialize_YN As String
    Private m_Master_Mfg_Template_ID As Nullable(Of Decimal)
    Private m_Tax4_ID As Nullable(Of Decimal)
    Private m_Tax5_ID As Nullable(Of Decimal)
    Private m_Tax6_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The two StoreLiveCloud fields are set independently. Changing the id does not touch the
    ''' date, and no setter here fills the date in.
    ''' </summary>
    Private m_StoreLiveCloud_Item_ID As Nullable(Of Decimal)
    Private m_StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)
    ''' <summary>
    ''' Declared as String, unlike most of the id fields, so it follows the string setter rules and
    ''' is compared ordinally rather than numerically. "007" and "7" count as different values here.
    ''' </summary>
    Private m_Web_Inventory_Item_ID As String
    Private m_Website_Title_TX As String
    Private m_Website_Handle_TX As String
    Private m_Shipping_Weight_NR As Nullable(Of Decimal)
    Private m_Ref_Web_Template_ID As Nullable(Of Decimal)
    Private m_Ship_Length_NR As Nullable(Of Decimal)
    Private m_Ship_Width_NR As Nullable(Of Decimal)
    Private m_Ship_Height_NR As Nullable(Of Decimal)
    Private m_SEO_Title_TX As String
    Private m_SEO_Desc_TX As String
    Private m_Web_Desc_TX As String
    Private m_Depreciation_Item_YN As String
    Private m_Desc_Font_Size_NR As Nullable(Of Decimal)
    Private m_Ingredient_Font_Size_NR As Nullable(Of Decimal)
    Private m_Web_Variant_Item_ID As Nullable(Of Decimal)
    Private m_Force_Shelf_Life_YN As String
    Private m_Force_Product_Life_YN As String
    Private m_Tax_Category_Code_ID As Nullable(Of Decimal)
    Private m_DeleteFromScale_YN As String
    Private m_Nutrition_Facts_ID As Nullable(Of Decimal)
    Private m_Dont_Send_Nutrifacts_YN As String
    Private m_Store_Catalog_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' A nullable decimal with no link to m_ParentList. The list that holds this object is tracked
    ''' separately through the ParentList property.
    ''' </summary>
    Private m_Parent_Item_ID As Nullable(Of Decimal)
    Private m_Show_Description_On_Invoice_YN As String
    Private m_Web_Deactivate_YN As String
    ''' <summary>
    ''' Kept as a String, not as a Guid like m_DtoGUID, so nothing parses or checks its format when
    ''' it is set.
    ''' </summary>
    Private m_EBMS_GUID As String
    ''' <summary>
    ''' Snapshot for CancelEdit. It is written only by BeginEdit when no edit is open.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Holds the name captured by the BeginEdit that opened the current edit. Before any BeginEdit
    ''' it is Nothing, which is its type default.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldDesc_TX As String
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldSub_Category_ID As Nullable(Of Decimal)
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldRef_Unit_CD As Nullable(Of Decimal)
    Private m_OldColor_ID As Nullable(Of Decimal)
    Private m_OldMfg_ID As Nullable(Of Decimal)
    Private m_OldRef_Item_CD As String
    Private m_OldRef_Custom_ID As Nullable(Of Decimal)
    Private m_OldImage_Url_TX As String
    Private m_OldTax_YN As String
    Private m_OldFract_YN As String
    Private m_OldPrompt_For_Price_YN As String
    Private m_OldPOS_Discountable_YN As String
    Private m_OldVariable_Weight_YN As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldRain_Check_YN As String
    ''' <summary>
    ''' A Nullable(Of Date) is copied by value, so later changes to m_Creat_DT cannot reach this
    ''' snapshot.
    ''' </summary>
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldDeposit_Item_ID As Nullable(Of Decimal)
    Private m_OldTax1_ID As Nullable(Of Decimal)
    Private m_OldTax2_ID As Nullable(Of Decimal)
    Private m_OldTax3_ID As Nullable(Of Decimal)
    Private m_OldDiscontinued_YN As String
    Private m_OldTransmitToScale_YN As String
    Private m_OldCalculateQtyFromPrice_YN As String
    Private m_OldSendSpecialPrices_YN As String
    Private m_OldPLU_TX As String
    Private m_OldOverride_Desc_YN As String
    Private m_OldScale_Desc_TX As String
    Private m_OldWrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_OldUnwrapped_Tare_Wght_NR As Nullable(Of Decimal)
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
    Private m_OldUpdate_Base_Case_Costs_YN As String
    Private m_OldAuto_Update_Cost_YN As String
    Private m_OldForce_Tare_YN As String
    Private m_OldWeb_Item_YN As String
    Private m_OldRef_Web_Category_ID As Nullable(Of Decimal)
    Private m_OldPrompt_For_Description_YN As String
    Private m_OldServing_Size_Per_Container_TX As String
    Private m_OldServing_Size_Name_TX As String
    Private m_OldLabel_Format2_TX As String
    Private m_OldWeb_Link_ID As Nullable(Of Decimal)
    Private m_OldSerialize_YN As String
    Private m_OldMaster_Mfg_Template_ID As Nullable(Of Decimal)
    Private m_OldTax4_ID As Nullable(Of Decimal)
    Private m_OldTax5_ID As Nullable(Of Decimal)
    Private m_OldTax6_ID As Nullable(Of Decimal)
    Private m_OldStoreLiveCloud_Item_ID As Nullable(Of Decimal)
    Private m_OldStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)
    Private m_OldWeb_Inventory_Item_ID As String
    Private m_OldWebsite_Title_TX As String
    Private m_OldWebsite_Handle_TX As String
    Private m_OldShipping_Weight_NR As Nullable(Of Decimal)
    Private m_OldRef_Web_Template_ID As Nullable(Of Decimal)
    Private m_OldShip_Length_NR As Nullable(Of Decimal)
    Private m_OldShip_Width_NR As Nullable(Of Decimal)
    Private m_OldShip_Height_NR As Nullable(Of Decimal)
    Private m_OldSEO_Title_TX As String
    Private m_OldSEO_Desc_TX As String
    Private m_OldWeb_Desc_TX As String
    Private m_OldDepreciation_Item_YN As String
    Private m_OldDesc_Font_Size_NR As Nullable(Of Decimal)
    Private m_OldIngredient_Font_Size_NR As Nullable(Of Decimal)
    Private m_OldWeb_Variant_Item_ID As Nullable(Of Decimal)
    Private m_OldForce_Shelf_Life_YN As String
    Private m_OldForce_Product_Life_YN As String
    Private m_OldTax_Category_Code_ID As Nullable(Of Decimal)
    Private m_OldDeleteFromScale_YN As String
    Private m_OldNutrition_Facts_ID As Nullable(Of Decimal)
    Private m_OldDont_Send_Nutrifacts_YN As String
    Private m_OldStore_Catalog_ID As Nullable(Of Decimal)
    Private m_OldParent_Item_ID As Nullable(Of Decimal)
    Private m_OldShow_Description_On_Invoice_YN As String
    Private m_OldWeb_Deactivate_YN As String
    ''' <summary>
    ''' Last of the snapshot set. The order here matches the copy order in BeginEdit and CancelEdit,
    ''' which makes it easy to check that each current field has its pair when a field is added.
    ''' </summary>
    Private m_OldEBMS_GUID As String
    ''' <summary>
    ''' Values as of the last AcceptChanges. They stay Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Read only by OriginalName_TX. Strings are immutable, so a later change to Name_TX puts a new
    ''' string into m_Name_TX and leaves this copy as it was.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgDesc_TX As String
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgSub_Category_ID As Nullable(Of Decimal)
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgRef_Unit_CD As Nullable(Of Decimal)
    Private m_OrgColor_ID As Nullable(Of Decimal)
    Private m_OrgMfg_ID As Nullable(Of Decimal)
    Private m_OrgRef_Item_CD As String
    Private m_OrgRef_Custom_ID As Nullable(Of Decimal)
    Private m_OrgImage_Url_TX As String
    Private m_OrgTax_YN As String
    Private m_OrgFract_YN As String
    Private m_OrgPrompt_For_Price_YN As String
    Private m_OrgPOS_Discountable_YN As String
    Private m_OrgVariable_Weight_YN As String
    Private m_OrgFood_Stamps_YN As String
    Private m_OrgRain_Check_YN As String
    ''' <summary>
    ''' OriginalCreat_DT returns this field untouched, with the Kind that m_Creat_DT carried when
    ''' AcceptChanges ran.
    ''' </summary>
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgDeposit_Item_ID As Nullable(Of Decimal)
    Private m_OrgTax1_ID As Nullable(Of Decimal)
    Private m_OrgTax2_ID As Nullable(Of Decimal)
    Private m_OrgTax3_ID As Nullable(Of Decimal)
    Private m_OrgDiscontinued_YN As String
    Private m_OrgTransmitToScale_YN As String
    Private m_OrgCalculateQtyFromPrice_YN As String
    Private m_OrgSendSpecialPrices_YN As String
    Private m_OrgPLU_TX As String
    Private m_OrgOverride_Desc_YN As String
    Private m_OrgScale_Desc_TX As String
    Private m_OrgWrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_OrgUnwrapped_Tare_Wght_NR As Nullable(Of Decimal)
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
    Private m_OrgUpdate_Base_Case_Costs_YN As String
    Private m_OrgAuto_Update_Cost_YN As String
    Private m_OrgForce_Tare_YN As String
    Private m_OrgWeb_Item_YN As String
    Private m_OrgRef_Web_Category_ID As Nullable(Of Decimal)
    Private m_OrgPrompt_For_Description_YN As String
    Private m_OrgServing_Size_Per_Container_TX As String
    Private m_OrgServing_Size_Name_TX As String
    Private m_OrgLabel_Format2_TX As String
    Private m_OrgWeb_Link_ID As Nullable(Of Decimal)
    Private m_OrgSerialize_YN As String
    Private m_OrgMaster_Mfg_Template_ID As Nullable(Of Decimal)
    Private m_OrgTax4_ID As Nullable(Of Decimal)
    Private m_OrgTax5_ID As Nullable(Of Decimal)
    Private m_OrgTax6_ID As Nullable(Of Decimal)
    Private m_OrgStoreLiveCloud_Item_ID As Nullable(Of Decimal)
    Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)
    Private m_OrgWeb_Inventory_Item_ID As String
    Private m_OrgWebsite_Title_TX As String
    Private m_OrgWebsite_Handle_TX As String
    Private m_OrgShipping_Weight_NR As Nullable(Of Decimal)
    Private m_OrgRef_Web_Template_ID As Nullable(Of Decimal)
    Private m_OrgShip_Length_NR As Nullable(Of Decimal)
    Private m_OrgShip_Width_NR As Nullable(Of Decimal)
    Private m_OrgShip_Height_NR As Nullable(Of Decimal)
    Private m_OrgSEO_Title_TX As String
    Private m_OrgSEO_Desc_TX As String
    Private m_OrgWeb_Desc_TX As String
    Private m_OrgDepreciation_Item_YN As String
    Private m_OrgDesc_Font_Size_NR As Nullable(Of Decimal)
    Private m_OrgIngredient_Font_Size_NR As Nullable(Of Decimal)
    Private m_OrgWeb_Variant_Item_ID As Nullable(Of Decimal)
    Private m_OrgForce_Shelf_Life_YN As String
    Private m_OrgForce_Product_Life_YN As String
    Private m_OrgTax_Category_Code_ID As Nullable(Of Decimal)
    Private m_OrgDeleteFromScale_YN As String
    Private m_OrgNutrition_Facts_ID As Nullable(Of Decimal)
    Private m_OrgDont_Send_Nutrifacts_YN As String
    Private m_OrgStore_Catalog_ID As Nullable(Of Decimal)
    Private m_OrgParent_Item_ID As Nullable(Of Decimal)
    Private m_OrgShow_Description_On_Invoice_YN As String
    Private m_OrgWeb_Deactivate_YN As String
    ''' <summary>
    ''' Last of the Original set. AcceptChanges writes it and OriginalEBMS_GUID reads it. No other
    ''' member in this class reads or writes it.
    ''' </summary>
    Private m_OrgEBMS_GUID As String

    ' Parent Property
    Friend m_ParentList As ItemCollection
    ''' <summary>
    ''' The list that owns this item. CancelEdit removes a new item from it.
    ''' </summary>
    Public Property ParentList() As ItemCollection
        Get
            ' Returns the stored reference with no check. It is Nothing for an item that was never
            ' given a list.
            ParentList = m_ParentList
        End Get
        Set(ByVal Value As ItemCollection)
            ' Stores the reference only. It does not add this item to the new list or remove it
            ' from an earlier one, so keeping list membership and this back reference in step is
            ' left to the code that sets it.
            m_ParentList = Value
        End Set
    End Property
#End Region 'Private Variables

#Region "    Constructors"

    ''' <summary>
    ''' The fields start from whatever LoadNew sets. The Original values stay unset until
    ''' AcceptChanges.
    ''' </summary>
    Public Sub New()
        ' The explicit base constructor call has to be the first statement. Visual Basic requires
        ' a MyBase.New call to come before any other code in a constructor.
        MyBase.new()

        ' Called after the base constructor, so anything LoadNew sets can rely on the base-class
        ' state that already exists. GetClone depends on this path, because its initializer runs
        ' only after this constructor returns.
        LoadNew()

    End Sub 'New 

    ''' <summary>
    ''' Writes every field directly, so no property-change notification is raised and the setters'
    ''' null and empty rules are skipped. For example, "" is stored as given. Neither LoadNew nor
    ''' AcceptChanges runs, so the Original values stay Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), _
                   ByVal nName_TX As String, _
                   ByVal nDesc_TX As String, _
                   ByVal nCategory_ID As Nullable(Of Decimal), _
                   ByVal nSub_Category_ID As Nullable(Of Decimal), _
                   ByVal nStyle_TX As String, _
                   ByVal nSize_TX As String, _
                   ByVal nRef_Unit_CD As Nullable(Of Decimal), _
                   ByVal nColor_ID As Nullable(Of Decimal), _
                   ByVal nMfg_ID As Nullable(Of Decimal), _
                   ByVal nRef_Item_CD As String, _
                   ByVal nRef_Custom_ID As Nullable(Of Decimal), _
                   ByVal nImage_Url_TX As String, _
                   ByVal nTax_YN As String, _
                   ByVal nFract_YN As String, _
                   ByVal nPrompt_For_Price_YN As String, _
                   ByVal nPOS_Discountable_YN As String, _
                   ByVal nVariable_Weight_YN As String, _
                   ByVal nFood_Stamps_YN As String, _
                   ByVal nRain_Check_YN As String, _
                   ByVal nCreat_DT As Nullable(Of Date), _
                   ByVal nCreat_BY As String, _
                   ByVal nMod_DT As Nullable(Of Date), _
                   ByVal nMod_BY As String, _
                   ByVal nActiv_YN As String, _
                   ByVal nDeposit_Item_ID As Nullable(Of Decimal), _
                   ByVal nTax1_ID As Nullable(Of Decimal), _
                   ByVal nTax2_ID As Nullable(Of Decimal), _
                   ByVal nTax3_ID As Nullable(Of Decimal), _
                   ByVal nDiscontinued_YN As String, _
                   ByVal nTransmitToScale_YN As String, _
                   ByVal nCalculateQtyFromPrice_YN As String, _
                   ByVal nSendSpecialPrices_YN As String, _
                   ByVal nPLU_TX As String, _
                   ByVal nOverride_Desc_YN As String, _
                   ByVal nScale_Desc_TX As String, _
                   ByVal nWrapped_Tare_Wght_NR As Nullable(Of Decimal), _
                   ByVal nUnwrapped_Tare_Wght_NR As Nullable(Of Decimal), _
                   ByVal nIngredients_TX As String, _
                   ByVal nIngredients_ID As Nullable(Of Decimal), _
                   ByVal nShelf_Life_TX As String, _
                   ByVal nProduct_Life_TX As String, _
                   ByVal nDept_Num_ID As Nullable(Of Decimal), _
                   ByVal nTarget_Margin_NR As Nullable(Of Decimal), _
                   ByVal nStore_Ingredients_TX As String, _
                   ByVal nStore_Name_TX As String, _
                   ByVal nNo_Name_Overwrite_YN As String, _
                   ByVal nNo_Ingredients_Overwrite_YN As String, _
                   ByVal nLabel_Format_TX As String, _
                   ByVal nUpdate_Base_Case_Costs_YN As String, _
                   ByVal nAuto_Update_Cost_YN As String, _
                   ByVal nForce_Tare_YN As String, _
                   ByVal nWeb_Item_YN As String, _
                   ByVal nRef_Web_Category_ID As Nullable(Of Decimal), _
                   ByVal nPrompt_For_Description_YN As String, _
                   ByVal nServing_Size_Per_Container_TX As String, _
                   ByVal nServing_Size_Name_TX As String, _
                   ByVal nLabel_Format2_TX As String, _
                   ByVal nWeb_Link_ID As Nullable(Of Decimal), _
                   ByVal nSerialize_YN As String, _
                   ByVal nMaster_Mfg_Template_ID As Nullable(Of Decimal), _
                   ByVal nTax4_ID As Nullable(Of Decimal), _
                   ByVal nTax5_ID As Nullable(Of Decimal), _
                   ByVal nTax6_ID As Nullable(Of Decimal), _
                   ByVal nStoreLiveCloud_Item_ID As Nullable(Of Decimal), _
                   ByVal nStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date), _
                   ByVal nWeb_Inventory_Item_ID As String, _
                   ByVal nWebsite_Title_TX As String, _
                   ByVal nWebsite_Handle_TX As String, _
                   ByVal nShipping_Weight_NR As Nullable(Of Decimal), _
                   ByVal nRef_Web_Template_ID As Nullable(Of Decimal), _
                   ByVal nShip_Length_NR As Nullable(Of Decimal), _
                   ByVal nShip_Width_NR As Nullable(Of Decimal), _
                   ByVal nShip_Height_NR As Nullable(Of Decimal), _
                   ByVal nSEO_Title_TX As String, _
                   ByVal nSEO_Desc_TX As String, _
                   ByVal nWeb_Desc_TX As String, _
                   ByVal nDepreciation_Item_YN As String, _
                   ByVal nDesc_Font_Size_NR As Nullable(Of Decimal), _
                   ByVal nIngredient_Font_Size_NR As Nullable(Of Decimal), _
                   ByVal nWeb_Variant_Item_ID As Nullable(Of Decimal), _
                   ByVal nForce_Shelf_Life_YN As String, _
                   ByVal nForce_Product_Life_YN As String, _
                   ByVal nTax_Category_Code_ID As Nullable(Of Decimal), _
                   ByVal nDeleteFromScale_YN As String, _
                   ByVal nNutrition_Facts_ID As Nullable(Of Decimal), _
                   ByVal nDont_Send_Nutrifacts_YN As String, _
                   ByVal nStore_Catalog_ID As Nullable(Of Decimal), _
                   ByVal nParent_Item_ID As Nullable(Of Decimal), _
                   ByVal nShow_Description_On_Invoice_YN As String, _
                   ByVal nWeb_Deactivate_YN As String, _
                   ByVal nEBMS_GUID As String)

        ' The base class is built before any field is assigned.
        MyBase.new()

        ' Item_ID is assigned first. PkId reads it, so an item built here reports its key as soon
        ' as construction ends, with no AcceptChanges needed.
        m_Item_ID = nItem_ID
        ' Stored as given. A later assignment of Nothing through Name_TX will not replace a ""
        ' stored here, because the setter treats the two as equal.
        m_Name_TX = nName_TX
        m_Desc_TX = nDesc_TX
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Color_ID = nColor_ID
        m_Mfg_ID = nMfg_ID
        m_Ref_Item_CD = nRef_Item_CD
        m_Ref_Custom_ID = nRef_Custom_ID
        m_Image_Url_TX = nImage_Url_TX
        m_Tax_YN = nTax_YN
        m_Fract_YN = nFract_YN
        m_Prompt_For_Price_YN = nPrompt_For_Price_YN
        m_POS_Discountable_YN = nPOS_Discountable_YN
        m_Variable_Weight_YN = nVariable_Weight_YN
        m_Food_Stamps_YN = nFood_Stamps_YN
        m_Rain_Check_YN = nRain_Check_YN
        ' Taken as given, Kind included. A later setter call that differs only in Kind will not
        ' change it.
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        ' Any text is accepted, including Nothing, "" or a value longer than one character.
        m_Activ_YN = nActiv_YN
        m_Deposit_Item_ID = nDeposit_Item_ID
        ' Each tax id is copied on its own. No rule here ties Tax1_ID to the others.
        m_Tax1_ID = nTax1_ID
        m_Tax2_ID = nTax2_ID
        m_Tax3_ID = nTax3_ID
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
        m_Update_Base_Case_Costs_YN = nUpdate_Base_Case_Costs_YN
        m_Auto_Update_Cost_YN = nAuto_Update_Cost_YN
        m_Force_Tare_YN = nForce_Tare_YN
        m_Web_Item_YN = nWeb_Item_YN
        m_Ref_Web_Category_ID = nRef_Web_Category_ID
        m_Prompt_For_Description_YN = nPrompt_For_Description_YN
        m_Serving_Size_Per_Container_TX = nServing_Size_Per_Container_TX
        m_Serving_Size_Name_TX = nServing_Size_Name_TX
        m_Label_Format2_TX = nLabel_Format2_TX
        m_Web_Link_ID = nWeb_Link_ID
        m_Serialize_YN = nSerialize_YN
        m_Master_Mfg_Template_ID = nMaster_Mfg_Template_ID
        m_Tax4_ID = nTax4_ID
        m_Tax5_ID = nTax5_ID
        m_Tax6_ID = nTax6_ID
        ' The StoreLiveCloud id and date arrive as separate arguments and are stored
        ' independently.
        m_StoreLiveCloud_Item_ID = nStoreLiveCloud_Item_ID
        m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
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
        m_Depreciation_Item_YN = nDepreciation_Item_YN
        m_Desc_Font_Size_NR = nDesc_Font_Size_NR
        m_Ingredient_Font_Size_NR = nIngredient_Font_Size_NR
        m_Web_Variant_Item_ID = nWeb_Variant_Item_ID
        m_Force_Shelf_Life_YN = nForce_Shelf_Life_YN
        m_Force_Product_Life_YN = nForce_Product_Life_YN
        m_Tax_Category_Code_ID = nTax_Category_Code_ID
        m_DeleteFromScale_YN = nDeleteFromScale_YN
        m_Nutrition_Facts_ID = nNutrition_Facts_ID
        m_Dont_Send_Nutrifacts_YN = nDont_Send_Nutrifacts_YN
        m_Store_Catalog_ID = nStore_Catalog_ID
        m_Parent_Item_ID = nParent_Item_ID
        m_Show_Description_On_Invoice_YN = nShow_Description_On_Invoice_YN
        m_Web_Deactivate_YN = nWeb_Deactivate_YN
        ' Last assignment. BeginEdit is not called either, so the snapshot fields keep their
        ' defaults until the first BeginEdit on this item.
        m_EBMS_GUID = nEBMS_GUID

    End Sub 'New 

#End Region 'Constructors

#Region "    Methods"

    ''' <summary>
    ''' Makes the current values the original ones that the Original properties return. The
    ''' BeginEdit snapshot and the editing flag are left as they are.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Each copy is a plain assignment. Nullable values are copied by value and strings are
        ' immutable, so no later edit of a current field can reach its Original copy.
        m_OrgItem_ID = m_Item_ID
        ' Example: the name "Milk" is accepted and then set to "Whole Milk". Name_TX returns
        ' "Whole Milk", while OriginalName_TX keeps "Milk" until AcceptChanges runs again.
        m_OrgName_TX = m_Name_TX
        m_OrgDesc_TX = m_Desc_TX
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgColor_ID = m_Color_ID
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgRef_Custom_ID = m_Ref_Custom_ID
        m_OrgImage_Url_TX = m_Image_Url_TX
        m_OrgTax_YN = m_Tax_YN
        m_OrgFract_YN = m_Fract_YN
        m_OrgPrompt_For_Price_YN = m_Prompt_For_Price_YN
        m_OrgPOS_Discountable_YN = m_POS_Discountable_YN
        m_OrgVariable_Weight_YN = m_Variable_Weight_YN
        m_OrgFood_Stamps_YN = m_Food_Stamps_YN
        m_OrgRain_Check_YN = m_Rain_Check_YN
        ' The creation date is fixed together with every other field. OriginalCreat_DT changes
        ' only on the next AcceptChanges.
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgDeposit_Item_ID = m_Deposit_Item_ID
        m_OrgTax1_ID = m_Tax1_ID
        m_OrgTax2_ID = m_Tax2_ID
        m_OrgTax3_ID = m_Tax3_ID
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
        ' Example: a margin of 0.25 is accepted and then set to 0.30. Target_Margin_NR returns
        ' 0.30 and OriginalTarget_Margin_NR returns 0.25.
        m_OrgTarget_Margin_NR = m_Target_Margin_NR
        m_OrgStore_Ingredients_TX = m_Store_Ingredients_TX
        m_OrgStore_Name_TX = m_Store_Name_TX
        m_OrgNo_Name_Overwrite_YN = m_No_Name_Overwrite_YN
        m_OrgNo_Ingredients_Overwrite_YN = m_No_Ingredients_Overwrite_YN
        m_OrgLabel_Format_TX = m_Label_Format_TX
        m_OrgUpdate_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
        m_OrgAuto_Update_Cost_YN = m_Auto_Update_Cost_YN
        m_OrgForce_Tare_YN = m_Force_Tare_YN
        m_OrgWeb_Item_YN = m_Web_Item_YN
        m_OrgRef_Web_Category_ID = m_Ref_Web_Category_ID
        m_OrgPrompt_For_Description_YN = m_Prompt_For_Description_YN
        m_OrgServing_Size_Per_Container_TX = m_Serving_Size_Per_Container_TX
        m_OrgServing_Size_Name_TX = m_Serving_Size_Name_TX
        m_OrgLabel_Format2_TX = m_Label_Format2_TX
        m_OrgWeb_Link_ID = m_Web_Link_ID
        m_OrgSerialize_YN = m_Serialize_YN
        m_OrgMaster_Mfg_Template_ID = m_Master_Mfg_Template_ID
        m_OrgTax4_ID = m_Tax4_ID
        m_OrgTax5_ID = m_Tax5_ID
        m_OrgTax6_ID = m_Tax6_ID
        m_OrgStoreLiveCloud_Item_ID = m_StoreLiveCloud_Item_ID
        m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
        m_OrgWeb_Inventory_Item_ID = m_Web_Inventory_Item_ID
        m_OrgWebsite_Title_TX = m_Website_Title_TX
        m_OrgWebsite_Handle_TX = m_Website_Handle_TX
        m_OrgShipping_Weight_NR = m_Shipping_Weight_NR
        m_OrgRef_Web_Template_ID = m_Ref_Web_Template_ID
        m_OrgShip_Length_NR = m_Ship_Length_NR
        m_OrgShip_Width_NR = m_Ship_Width_NR
        m_OrgShip_Height_NR = m_Ship_Height_NR
        m_OrgSEO_Title_TX = m_SEO_Title_TX
        m_OrgSEO_Desc_TX = m_SEO_Desc_TX
        m_OrgWeb_Desc_TX = m_Web_Desc_TX
        m_OrgDepreciation_Item_YN = m_Depreciation_Item_YN
        m_OrgDesc_Font_Size_NR = m_Desc_Font_Size_NR
        m_OrgIngredient_Font_Size_NR = m_Ingredient_Font_Size_NR
        m_OrgWeb_Variant_Item_ID = m_Web_Variant_Item_ID
        m_OrgForce_Shelf_Life_YN = m_Force_Shelf_Life_YN
        m_OrgForce_Product_Life_YN = m_Force_Product_Life_YN
        m_OrgTax_Category_Code_ID = m_Tax_Category_Code_ID
        m_OrgDeleteFromScale_YN = m_DeleteFromScale_YN
        m_OrgNutrition_Facts_ID = m_Nutrition_Facts_ID
        m_OrgDont_Send_Nutrifacts_YN = m_Dont_Send_Nutrifacts_YN
        m_OrgStore_Catalog_ID = m_Store_Catalog_ID
        m_OrgParent_Item_ID = m_Parent_Item_ID
        m_OrgShow_Description_On_Invoice_YN = m_Show_Description_On_Invoice_YN
        m_OrgWeb_Deactivate_YN = m_Web_Deactivate_YN
        ' When a field is added to the class, its Original copy goes into this list, ahead of the
        ' MyBase.AcceptChanges call that follows.
        m_OrgEBMS_GUID = m_EBMS_GUID

        ' The original values are copied before the base class accepts, so they are already
        ' current when the base runs.
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Takes the snapshot that CancelEdit restores.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        ' A snapshot is taken only when no edit is open. A second BeginEdit keeps the first
        ' snapshot, so CancelEdit goes back to the state before the first call.
        If m_Editing = False Then

            ' Example: the name is "Milk". BeginEdit runs, the name is set to "Cream", BeginEdit
            ' runs again and the name is set to "Butter". CancelEdit restores "Milk", because the
            ' second call skipped this block.
            m_OldItem_ID = m_Item_ID
            ' The snapshot holds the same reference as the current field. That is enough for a
            ' snapshot because strings are immutable.
            m_OldName_TX = m_Name_TX
            m_OldDesc_TX = m_Desc_TX
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldColor_ID = m_Color_ID
            m_OldMfg_ID = m_Mfg_ID
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldRef_Custom_ID = m_Ref_Custom_ID
            m_OldImage_Url_TX = m_Image_Url_TX
            m_OldTax_YN = m_Tax_YN
            m_OldFract_YN = m_Fract_YN
            m_OldPrompt_For_Price_YN = m_Prompt_For_Price_YN
            m_OldPOS_Discountable_YN = m_POS_Discountable_YN
            m_OldVariable_Weight_YN = m_Variable_Weight_YN
            m_OldFood_Stamps_YN = m_Food_Stamps_YN
            m_OldRain_Check_YN = m_Rain_Check_YN
            ' Copied by value, Kind included, so CancelEdit brings back exactly the stored
            ' DateTime.
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldDeposit_Item_ID = m_Deposit_Item_ID
            m_OldTax1_ID = m_Tax1_ID
            m_OldTax2_ID = m_Tax2_ID
            m_OldTax3_ID = m_Tax3_ID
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
            ' The margin is captured in its stored scale. After CancelEdit, Target_Margin_NR
            ' returns the same digits it had before the edit.
            m_OldTarget_Margin_NR = m_Target_Margin_NR
            m_OldStore_Ingredients_TX = m_Store_Ingredients_TX
            m_OldStore_Name_TX = m_Store_Name_TX
            m_OldNo_Name_Overwrite_YN = m_No_Name_Overwrite_YN
            m_OldNo_Ingredients_Overwrite_YN = m_No_Ingredients_Overwrite_YN
            m_OldLabel_Format_TX = m_Label_Format_TX
            m_OldUpdate_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
            m_OldAuto_Update_Cost_YN = m_Auto_Update_Cost_YN
            m_OldForce_Tare_YN = m_Force_Tare_YN
            m_OldWeb_Item_YN = m_Web_Item_YN
            m_OldRef_Web_Category_ID = m_Ref_Web_Category_ID
            m_OldPrompt_For_Description_YN = m_Prompt_For_Description_YN
            m_OldServing_Size_Per_Container_TX = m_Serving_Size_Per_Container_TX
            m_OldServing_Size_Name_TX = m_Serving_Size_Name_TX
            m_OldLabel_Format2_TX = m_Label_Format2_TX
            m_OldWeb_Link_ID = m_Web_Link_ID
            m_OldSerialize_YN = m_Serialize_YN
            m_OldMaster_Mfg_Template_ID = m_Master_Mfg_Template_ID
            m_OldTax4_ID = m_Tax4_ID
            m_OldTax5_ID = m_Tax5_ID
            m_OldTax6_ID = m_Tax6_ID
            m_OldStoreLiveCloud_Item_ID = m_StoreLiveCloud_Item_ID
            m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
            m_OldWeb_Inventory_Item_ID = m_Web_Inventory_Item_ID
            m_OldWebsite_Title_TX = m_Website_Title_TX
            m_OldWebsite_Handle_TX = m_Website_Handle_TX
            m_OldShipping_Weight_NR = m_Shipping_Weight_NR
            m_OldRef_Web_Template_ID = m_Ref_Web_Template_ID
            m_OldShip_Length_NR = m_Ship_Length_NR
            m_OldShip_Width_NR = m_Ship_Width_NR
            m_OldShip_Height_NR = m_Ship_Height_NR
            m_OldSEO_Title_TX = m_SEO_Title_TX
            m_OldSEO_Desc_TX = m_SEO_Desc_TX
            m_OldWeb_Desc_TX = m_Web_Desc_TX
            m_OldDepreciation_Item_YN = m_Depreciation_Item_YN
            m_OldDesc_Font_Size_NR = m_Desc_Font_Size_NR
            m_OldIngredient_Font_Size_NR = m_Ingredient_Font_Size_NR
            m_OldWeb_Variant_Item_ID = m_Web_Variant_Item_ID
            m_OldForce_Shelf_Life_YN = m_Force_Shelf_Life_YN
            m_OldForce_Product_Life_YN = m_Force_Product_Life_YN
            m_OldTax_Category_Code_ID = m_Tax_Category_Code_ID
            m_OldDeleteFromScale_YN = m_DeleteFromScale_YN
            m_OldNutrition_Facts_ID = m_Nutrition_Facts_ID
            m_OldDont_Send_Nutrifacts_YN = m_Dont_Send_Nutrifacts_YN
            m_OldStore_Catalog_ID = m_Store_Catalog_ID
            m_OldParent_Item_ID = m_Parent_Item_ID
            m_OldShow_Description_On_Invoice_YN = m_Show_Description_On_Invoice_YN
            m_OldWeb_Deactivate_YN = m_Web_Deactivate_YN
            ' Last field of the snapshot. A field added to the class needs a line here and a
            ' matching line in CancelEdit, or cancelling will leave that field at its edited
            ' value.
            m_OldEBMS_GUID = m_EBMS_GUID

        End If
        ' The flag is set on every call, including repeat calls that skipped the snapshot.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Rolls the fields back to the snapshot taken by the first BeginEdit. The rollback happens
    ''' only while an edit is open.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        ' Values are written to the fields directly, not through the properties. No
        ' property-change notification is raised for the restored values.
        If m_Editing = True Then

            ' The id is restored first, so PkId returns the snapshot id again once this block has
            ' run.
            m_Item_ID = m_OldItem_ID
            ' Example: BeginEdit runs on "Milk" and the name is set to "Cream". CancelEdit puts
            ' "Milk" back directly, and Name_TX reads "Milk" afterwards.
            m_Name_TX = m_OldName_TX
            m_Desc_TX = m_OldDesc_TX
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Color_ID = m_OldColor_ID
            m_Mfg_ID = m_OldMfg_ID
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Ref_Custom_ID = m_OldRef_Custom_ID
            m_Image_Url_TX = m_OldImage_Url_TX
            m_Tax_YN = m_OldTax_YN
            m_Fract_YN = m_OldFract_YN
            m_Prompt_For_Price_YN = m_OldPrompt_For_Price_YN
            m_POS_Discountable_YN = m_OldPOS_Discountable_YN
            m_Variable_Weight_YN = m_OldVariable_Weight_YN
            m_Food_Stamps_YN = m_OldFood_Stamps_YN
            m_Rain_Check_YN = m_OldRain_Check_YN
            ' The restored date carries the Kind it had at BeginEdit, because the field is
            ' assigned directly and never compared.
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Deposit_Item_ID = m_OldDeposit_Item_ID
            m_Tax1_ID = m_OldTax1_ID
            m_Tax2_ID = m_OldTax2_ID
            m_Tax3_ID = m_OldTax3_ID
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
            ' The margin comes back with its original scale. A stored 0.250 at BeginEdit is
            ' restored as 0.250, even if 0.25 was assigned in between, because the setter ignored
            ' that assignment as equal.
            m_Target_Margin_NR = m_OldTarget_Margin_NR
            m_Store_Ingredients_TX = m_OldStore_Ingredients_TX
            m_Store_Name_TX = m_OldStore_Name_TX
            m_No_Name_Overwrite_YN = m_OldNo_Name_Overwrite_YN
            m_No_Ingredients_Overwrite_YN = m_OldNo_Ingredients_Overwrite_YN
            m_Label_Format_TX = m_OldLabel_Format_TX
            m_Update_Base_Case_Costs_YN = m_OldUpdate_Base_Case_Costs_YN
            m_Auto_Update_Cost_YN = m_OldAuto_Update_Cost_YN
            m_Force_Tare_YN = m_OldForce_Tare_YN
            m_Web_Item_YN = m_OldWeb_Item_YN
            m_Ref_Web_Category_ID = m_OldRef_Web_Category_ID
            m_Prompt_For_Description_YN = m_OldPrompt_For_Description_YN
            m_Serving_Size_Per_Container_TX = m_OldServing_Size_Per_Container_TX
            m_Serving_Size_Name_TX = m_OldServing_Size_Name_TX
            m_Label_Format2_TX = m_OldLabel_Format2_TX
            m_Web_Link_ID = m_OldWeb_Link_ID
            m_Serialize_YN = m_OldSerialize_YN
            m_Master_Mfg_Template_ID = m_OldMaster_Mfg_Template_ID
            m_Tax4_ID = m_OldTax4_ID
            m_Tax5_ID = m_OldTax5_ID
            m_Tax6_ID = m_OldTax6_ID
            m_StoreLiveCloud_Item_ID = m_OldStoreLiveCloud_Item_ID
            m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT
            m_Web_Inventory_Item_ID = m_OldWeb_Inventory_Item_ID
            m_Website_Title_TX = m_OldWebsite_Title_TX
            m_Website_Handle_TX = m_OldWebsite_Handle_TX
            m_Shipping_Weight_NR = m_OldShipping_Weight_NR
            m_Ref_Web_Template_ID = m_OldRef_Web_Template_ID
            m_Ship_Length_NR = m_OldShip_Length_NR
            m_Ship_Width_NR = m_OldShip_Width_NR
            m_Ship_Height_NR = m_OldShip_Height_NR
            m_SEO_Title_TX = m_OldSEO_Title_TX
            m_SEO_Desc_TX = m_OldSEO_Desc_TX
            m_Web_Desc_TX = m_OldWeb_Desc_TX
            m_Depreciation_Item_YN = m_OldDepreciation_Item_YN
            m_Desc_Font_Size_NR = m_OldDesc_Font_Size_NR
            m_Ingredient_Font_Size_NR = m_OldIngredient_Font_Size_NR
            m_Web_Variant_Item_ID = m_OldWeb_Variant_Item_ID
            m_Force_Shelf_Life_YN = m_OldForce_Shelf_Life_YN
            m_Force_Product_Life_YN = m_OldForce_Product_Life_YN
            m_Tax_Category_Code_ID = m_OldTax_Category_Code_ID
            m_DeleteFromScale_YN = m_OldDeleteFromScale_YN
            m_Nutrition_Facts_ID = m_OldNutrition_Facts_ID
            m_Dont_Send_Nutrifacts_YN = m_OldDont_Send_Nutrifacts_YN
            m_Store_Catalog_ID = m_OldStore_Catalog_ID
            m_Parent_Item_ID = m_OldParent_Item_ID
            m_Show_Description_On_Invoice_YN = m_OldShow_Description_On_Invoice_YN
            m_Web_Deactivate_YN = m_OldWeb_Deactivate_YN
            ' Last restored field. Restoring ends here, and the new-item check below runs either
            ' way.
            m_EBMS_GUID = m_OldEBMS_GUID

        End If
        ' This check runs whether or not an edit was open. Cancelling on an item that is still new
        ' and belongs to a list takes it out of that list.
        If m_NewObject = True And m_ParentList IsNot Nothing Then
            ' Runs after the fields have been restored, so the list receives the item with its
            ' snapshot values already in place. The VB And operator evaluates both conditions,
            ' which does no harm because neither condition dereferences the list.
            m_ParentList.Remove(Me)
        End If
        ' The edit is closed even when nothing was restored, so the next BeginEdit takes a new
        ' snapshot.
        m_Editing = False

    End Sub


    ''' <summary>
    ''' Has no change check and raises no notification, so setting it never marks the item as
    ''' changed through this class.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            ' Returns the stored Guid. It is Guid.Empty until something assigns it, because Guid
            ' is a value type.
            DtoGUID = m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            ' Any Guid is accepted, including one equal to the current value.
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Backs PkId. Assigning a new id raises the Item_ID notification, but no separate notification
    ''' is raised for PkId.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            ' Returns Nothing when there is no value, otherwise the stored decimal.
            If m_Item_ID.HasValue = False Then
                ' The getter's two branches return the same value as the field itself: Nothing
                ' when it is empty, otherwise the decimal wrapped again.
                Item_ID = Nothing
            Else
                Item_ID = m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            ' A notification is raised only when the value really changes. Assigning Nothing over
            ' Nothing matches no branch and does nothing. Assigning an equal value leaves by Exit
            ' Property.
            If (Value.HasValue = True And m_Item_ID.HasValue = False) Then
                ' Example: the stored value is Nothing and 12 is assigned. This branch stores 12
                ' and raises Item_ID.
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Value.HasValue = False And m_Item_ID.HasValue = True) Then
                ' Example: the stored value is 12 and Nothing is assigned. The id is cleared here
                ' and PkId returns Nothing afterwards.
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Value.HasValue = True And m_Item_ID.HasValue = True) Then
                ' Decimal equality ignores trailing zeros. For example, 5.0 and 5.00 are equal, so
                ' assigning 5.00 over a stored 5.0 keeps 5.0 and raises no notification.
                If Value.Equals(m_Item_ID) Then
                    Exit Property

                Else
                    ' Example: the stored value is 12 and 13 is assigned. The numbers differ, so
                    ' 13 is stored and Item_ID is raised once.
                    m_Item_ID = Value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is Nothing. Assigning "" matches no branch. Assigning " " matches
    ''' the first branch and is stored, because IsNullOrEmpty does not count whitespace as empty.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Name_TX = m_Name_TX
        End Get
        Set(ByVal Value As String)

            ' Nothing and the empty string count as the same value here. Assigning "" over
            ' Nothing, or Nothing over "", matches none of the branches, so the field keeps
            ' whatever it holds and no notification is raised. Only a change between empty and
            ' non-empty, or between two different non-empty strings, is stored.
            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                ' The field is written before the notification is raised, so a handler that reads
                ' Name_TX sees the new value.
                NotifyPropertyChanged("Name_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Name_TX) Then
                ' Example: assigning "" over "Milk" stores "", not Nothing, so after clearing, the
                ' field holds whichever empty form was assigned.
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Name_TX) Then
                ' String.Equals compares ordinally and is case-sensitive. Setting "abc" over "ABC"
                ' therefore counts as a change and raises a notification.
                If Value.Equals(m_Name_TX) Then
                    Exit Property

                Else
                    ' Reached only when both strings are non-empty and unequal, for example "Milk"
                    ' replaced by "Milk 2L".
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same rules as Name_TX. Example: "Red " with a trailing space replacing "Red" is a change,
    ''' because the ordinal comparison counts every character.
    ''' </summary>
    Public Property Desc_TX() As String
        Get
            Desc_TX = m_Desc_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Desc_TX) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Desc_TX) Then
                ' Clearing keeps the exact empty form given. Nothing and "" passed here are both
                ' stored as they are.
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Desc_TX) Then
                If Value.Equals(m_Desc_TX) Then
                    Exit Property

                Else
                    m_Desc_TX = Value
                    NotifyPropertyChanged("Desc_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is 3. Assigning 3.0 compares equal and leaves the setter with no
    ''' notification. Assigning 4 is stored and raises Category_ID.
    ''' </summary>
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If m_Category_ID.HasValue = False Then
                Category_ID = Nothing
            Else
                Category_ID = m_Category_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Category_ID.HasValue = False) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (Value.HasValue = False And m_Category_ID.HasValue = True) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (Value.HasValue = True And m_Category_ID.HasValue = True) Then
                If Value.Equals(m_Category_ID) Then
                    Exit Property

                Else
                    m_Category_ID = Value
                    NotifyPropertyChanged("Category_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Set independently of Category_ID. Changing the category does not clear or check this value.
    ''' </summary>
    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            If m_Sub_Category_ID.HasValue = False Then
                Sub_Category_ID = Nothing
            Else
                Sub_Category_ID = m_Sub_Category_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Sub_Category_ID.HasValue = False) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (Value.HasValue = False And m_Sub_Category_ID.HasValue = True) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (Value.HasValue = True And m_Sub_Category_ID.HasValue = True) Then
                If Value.Equals(m_Sub_Category_ID) Then
                    Exit Property

                Else
                    m_Sub_Category_ID = Value
                    NotifyPropertyChanged("Sub_Category_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: "" was stored by the second constructor. Assigning Nothing matches no branch and
    ''' keeps "". Assigning "Slim" goes through the first branch.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Style_TX = m_Style_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Style_TX) Then
                If Value.Equals(m_Style_TX) Then
                    Exit Property

                Else
                    m_Style_TX = Value
                    NotifyPropertyChanged("Style_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' The notification name is the literal "Size_TX". If the property is renamed without changing
    ''' this literal, notifications will still be raised under the old name.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Size_TX = m_Size_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Size_TX) Then
                If Value.Equals(m_Size_TX) Then
                    Exit Property

                Else
                    m_Size_TX = Value
                    NotifyPropertyChanged("Size_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Compared numerically, although it is named like a code. 1 and 1.00 are the same value, so
    ''' the second assignment raises nothing.
    ''' </summary>
    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            If m_Ref_Unit_CD.HasValue = False Then
                Ref_Unit_CD = Nothing
            Else
                Ref_Unit_CD = m_Ref_Unit_CD.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Ref_Unit_CD.HasValue = False) Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf (Value.HasValue = False And m_Ref_Unit_CD.HasValue = True) Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf (Value.HasValue = True And m_Ref_Unit_CD.HasValue = True) Then
                If Value.Equals(m_Ref_Unit_CD) Then
                    Exit Property

                Else
                    m_Ref_Unit_CD = Value
                    NotifyPropertyChanged("Ref_Unit_CD")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Clearing goes through the second branch: Nothing over 7 stores Nothing and notifies. Nothing
    ''' over Nothing matches no branch.
    ''' </summary>
    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            If m_Color_ID.HasValue = False Then
                Color_ID = Nothing
            Else
                Color_ID = m_Color_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Color_ID.HasValue = False) Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf (Value.HasValue = False And m_Color_ID.HasValue = True) Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf (Value.HasValue = True And m_Color_ID.HasValue = True) Then
                If Value.Equals(m_Color_ID) Then
                    Exit Property

                Else
                    m_Color_ID = Value
                    NotifyPropertyChanged("Color_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' GetClone copies this value through the setter into a fresh item, so the clone raises Mfg_ID
    ''' only when the value differs from what the new item already holds.
    ''' </summary>
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            If m_Mfg_ID.HasValue = False Then
                Mfg_ID = Nothing
            Else
                Mfg_ID = m_Mfg_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Mfg_ID.HasValue = False) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf (Value.HasValue = False And m_Mfg_ID.HasValue = True) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf (Value.HasValue = True And m_Mfg_ID.HasValue = True) Then
                If Value.Equals(m_Mfg_ID) Then
                    Exit Property

                Else
                    m_Mfg_ID = Value
                    NotifyPropertyChanged("Mfg_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' The comparison is ordinal, so "A12" and "A12 " differ. A trailing space counts as a change
    ''' and is stored.
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            Ref_Item_CD = m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Ref_Item_CD) Then
                If Value.Equals(m_Ref_Item_CD) Then
                    Exit Property

                Else
                    m_Ref_Item_CD = Value
                    NotifyPropertyChanged("Ref_Item_CD")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is Nothing and a dto brings 0. This is the first branch, so 0 is
    ''' stored and notified, because 0 is a value, not an empty state.
    ''' </summary>
    Public Property Ref_Custom_ID() As Nullable(Of Decimal)
        Get
            If m_Ref_Custom_ID.HasValue = False Then
                Ref_Custom_ID = Nothing
            Else
                Ref_Custom_ID = m_Ref_Custom_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Ref_Custom_ID.HasValue = False) Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf (Value.HasValue = False And m_Ref_Custom_ID.HasValue = True) Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf (Value.HasValue = True And m_Ref_Custom_ID.HasValue = True) Then
                If Value.Equals(m_Ref_Custom_ID) Then
                    Exit Property

                Else
                    m_Ref_Custom_ID = Value
                    NotifyPropertyChanged("Ref_Custom_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Stored as plain text with no format or length check. Any non-empty string is kept exactly as
    ''' given.
    ''' </summary>
    Public Property Image_Url_TX() As String
        Get
            Image_Url_TX = m_Image_Url_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Image_Url_TX) Then
                m_Image_Url_TX = Value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Image_Url_TX) Then
                m_Image_Url_TX = Value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Image_Url_TX) Then
                If Value.Equals(m_Image_Url_TX) Then
                    Exit Property

                Else
                    m_Image_Url_TX = Value
                    NotifyPropertyChanged("Image_Url_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is Nothing. A dto with "" leaves Nothing in place. A dto with "N"
    ''' stores "N" and raises Tax_YN.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Tax_YN = m_Tax_YN
        End Get
        Set(ByVal Value As String)

            ' The YN flags are plain strings, so the ordinal comparison applies. "Y" and "y" are
            ' different values and replacing one with the other counts as a change.
            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Tax_YN) Then
                If Value.Equals(m_Tax_YN) Then
                    Exit Property

                Else
                    m_Tax_YN = Value
                    NotifyPropertyChanged("Tax_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is "Y". Assigning "Y" again leaves by Exit Property. Assigning "N"
    ''' is stored and notified.
    ''' </summary>
    Public Property Fract_YN() As String
        Get
            Fract_YN = m_Fract_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Fract_YN) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Fract_YN) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Fract_YN) Then
                If Value.Equals(m_Fract_YN) Then
                    Exit Property

                Else
                    m_Fract_YN = Value
                    NotifyPropertyChanged("Fract_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Clearing to Nothing is stored through the second branch. After that, an assignment of ""
    ''' matches no branch and the field stays Nothing.
    ''' </summary>
    Public Property Prompt_For_Price_YN() As String
        Get
            Prompt_For_Price_YN = m_Prompt_For_Price_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = Value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = Value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                If Value.Equals(m_Prompt_For_Price_YN) Then
                    Exit Property

                Else
                    m_Prompt_For_Price_YN = Value
                    NotifyPropertyChanged("Prompt_For_Price_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Included in BeginEdit and CancelEdit, so a flag changed during an edit returns to its
    ''' snapshot value when the edit is cancelled.
    ''' </summary>
    Public Property POS_Discountable_YN() As String
        Get
            POS_Discountable_YN = m_POS_Discountable_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_POS_Discountable_YN) Then
                If Value.Equals(m_POS_Discountable_YN) Then
                    Exit Property

                Else
                    m_POS_Discountable_YN = Value
                    NotifyPropertyChanged("POS_Discountable_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Copied by GetDto as stored. A value such as "y" goes into the dto unchanged, because no case
    ''' folding happens anywhere in this class.
    ''' </summary>
    Public Property Variable_Weight_YN() As String
        Get
            Variable_Weight_YN = m_Variable_Weight_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = Value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = Value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Variable_Weight_YN) Then
                If Value.Equals(m_Variable_Weight_YN) Then
                    Exit Property

                Else
                    m_Variable_Weight_YN = Value
                    NotifyPropertyChanged("Variable_Weight_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is "N" and "N " is assigned. The ordinal comparison sees a
    ''' different string, so "N " is stored with its trailing space.
    ''' </summary>
    Public Property Food_Stamps_YN() As String
        Get
            Food_Stamps_YN = m_Food_Stamps_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Food_Stamps_YN) Then
                If Value.Equals(m_Food_Stamps_YN) Then
                    Exit Property

                Else
                    m_Food_Stamps_YN = Value
                    NotifyPropertyChanged("Food_Stamps_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' AcceptChanges copies this flag into the Original set, so OriginalRain_Check_YN shows the
    ''' value as of the last accept, not the value at BeginEdit.
    ''' </summary>
    Public Property Rain_Check_YN() As String
        Get
            Rain_Check_YN = m_Rain_Check_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Rain_Check_YN) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Rain_Check_YN) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Rain_Check_YN) Then
                If Value.Equals(m_Rain_Check_YN) Then
                    Exit Property

                Else
                    m_Rain_Check_YN = Value
                    NotifyPropertyChanged("Rain_Check_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: 10:00 is stored and 10:00 plus one tick is assigned. The tick counts differ, so the
    ''' new value is stored and Creat_DT is raised.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If m_Creat_DT.HasValue = False Then
                Creat_DT = Nothing
            Else
                Creat_DT = m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))

            ' Same rule as for the decimal fields. Only a real change is stored and notified, and
            ' Nothing over Nothing does nothing.
            If (Value.HasValue = True And m_Creat_DT.HasValue = False) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue = False And m_Creat_DT.HasValue = True) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue = True And m_Creat_DT.HasValue = True) Then
                ' DateTime equality compares ticks only, not Kind. A value that differs from the
                ' stored one only in Kind is treated as equal, and the stored value, Kind
                ' included, is kept.
                If Value.Equals(m_Creat_DT) Then
                    Exit Property

                Else
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Plain text with no user lookup or check. Any non-empty string replaces a different one.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Creat_BY = m_Creat_BY
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Creat_BY) Then
                If Value.Equals(m_Creat_BY) Then
                    Exit Property

                Else
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is Nothing and a dto brings a date. The first branch stores it. A
    ''' later dto with Nothing clears it through the second branch.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If m_Mod_DT.HasValue = False Then
                Mod_DT = Nothing
            Else
                Mod_DT = m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))

            If (Value.HasValue = True And m_Mod_DT.HasValue = False) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue = False And m_Mod_DT.HasValue = True) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue = True And m_Mod_DT.HasValue = True) Then
                If Value.Equals(m_Mod_DT) Then
                    Exit Property

                Else
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Follows the string rules. A dto value of "" never clears a stored Nothing, and a dto value
    ''' of Nothing never clears a stored "".
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Mod_BY = m_Mod_BY
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Mod_BY) Then
                If Value.Equals(m_Mod_BY) Then
                    Exit Property

                Else
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is "Y" and Nothing is assigned. The second branch stores Nothing.
    ''' A following "" then matches no branch.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Activ_YN = m_Activ_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Activ_YN) Then
                If Value.Equals(m_Activ_YN) Then
                    Exit Property

                Else
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' A nullable decimal with no link to any other item in this class. Nothing here checks that
    ''' the id belongs to an existing item.
    ''' </summary>
    Public Property Deposit_Item_ID() As Nullable(Of Decimal)
        Get
            If m_Deposit_Item_ID.HasValue = False Then
                Deposit_Item_ID = Nothing
            Else
                Deposit_Item_ID = m_Deposit_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Deposit_Item_ID.HasValue = False) Then
                m_Deposit_Item_ID = Value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf (Value.HasValue = False And m_Deposit_Item_ID.HasValue = True) Then
                m_Deposit_Item_ID = Value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf (Value.HasValue = True And m_Deposit_Item_ID.HasValue = True) Then
                If Value.Equals(m_Deposit_Item_ID) Then
                    Exit Property

                Else
                    m_Deposit_Item_ID = Value
                    NotifyPropertyChanged("Deposit_Item_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is 2 and 2.00 is assigned. The values are equal, so the field
    ''' keeps 2 and nothing is raised.
    ''' </summary>
    Public Property Tax1_ID() As Nullable(Of Decimal)
        Get
            If m_Tax1_ID.HasValue = False Then
                Tax1_ID = Nothing
            Else
                Tax1_ID = m_Tax1_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Tax1_ID.HasValue = False) Then
                m_Tax1_ID = Value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf (Value.HasValue = False And m_Tax1_ID.HasValue = True) Then
                m_Tax1_ID = Value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf (Value.HasValue = True And m_Tax1_ID.HasValue = True) Then
                If Value.Equals(m_Tax1_ID) Then
                    Exit Property

                Else
                    m_Tax1_ID = Value
                    NotifyPropertyChanged("Tax1_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Independent of Tax1_ID. Storing the same id in both raises one notification for each
    ''' property.
    ''' </summary>
    Public Property Tax2_ID() As Nullable(Of Decimal)
        Get
            If m_Tax2_ID.HasValue = False Then
                Tax2_ID = Nothing
            Else
                Tax2_ID = m_Tax2_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Tax2_ID.HasValue = False) Then
                m_Tax2_ID = Value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf (Value.HasValue = False And m_Tax2_ID.HasValue = True) Then
                m_Tax2_ID = Value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf (Value.HasValue = True And m_Tax2_ID.HasValue = True) Then
                If Value.Equals(m_Tax2_ID) Then
                    Exit Property

                Else
                    m_Tax2_ID = Value
                    NotifyPropertyChanged("Tax2_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is 5 and Nothing is assigned. The second branch clears it and
    ''' raises Tax3_ID.
    ''' </summary>
    Public Property Tax3_ID() As Nullable(Of Decimal)
        Get
            If m_Tax3_ID.HasValue = False Then
                Tax3_ID = Nothing
            Else
                Tax3_ID = m_Tax3_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Tax3_ID.HasValue = False) Then
                m_Tax3_ID = Value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf (Value.HasValue = False And m_Tax3_ID.HasValue = True) Then
                m_Tax3_ID = Value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf (Value.HasValue = True And m_Tax3_ID.HasValue = True) Then
                If Value.Equals(m_Tax3_ID) Then
                    Exit Property

                Else
                    m_Tax3_ID = Value
                    NotifyPropertyChanged("Tax3_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' A change here raises only Discontinued_YN. No other field in this class is updated in
    ''' response, Activ_YN included.
    ''' </summary>
    Public Property Discontinued_YN() As String
        Get
            Discontinued_YN = m_Discontinued_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Discontinued_YN) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Discontinued_YN) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Discontinued_YN) Then
                If Value.Equals(m_Discontinued_YN) Then
                    Exit Property

                Else
                    m_Discontinued_YN = Value
                    NotifyPropertyChanged("Discontinued_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is "" from the second constructor and "Y" is assigned. The first
    ''' branch stores "Y" and notifies.
    ''' </summary>
    Public Property TransmitToScale_YN() As String
        Get
            TransmitToScale_YN = m_TransmitToScale_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_TransmitToScale_YN) Then
                If Value.Equals(m_TransmitToScale_YN) Then
                    Exit Property

                Else
                    m_TransmitToScale_YN = Value
                    NotifyPropertyChanged("TransmitToScale_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Text flag following the string rules. Replacing "Y" with "N" is the third branch and raises
    ''' one notification.
    ''' </summary>
    Public Property CalculateQtyFromPrice_YN() As String
        Get
            CalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_CalculateQtyFromPrice_YN) Then
                m_CalculateQtyFromPrice_YN = Value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_CalculateQtyFromPrice_YN) Then
                m_CalculateQtyFromPrice_YN = Value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_CalculateQtyFromPrice_YN) Then
                If Value.Equals(m_CalculateQtyFromPrice_YN) Then
                    Exit Property

                Else
                    m_CalculateQtyFromPrice_YN = Value
                    NotifyPropertyChanged("CalculateQtyFromPrice_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Snapshotted by BeginEdit and written back by CancelEdit without a notification, so after a
    ''' cancel this property changes value silently.
    ''' </summary>
    Public Property SendSpecialPrices_YN() As String
        Get
            SendSpecialPrices_YN = m_SendSpecialPrices_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_SendSpecialPrices_YN) Then
                m_SendSpecialPrices_YN = Value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_SendSpecialPrices_YN) Then
                m_SendSpecialPrices_YN = Value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_SendSpecialPrices_YN) Then
                If Value.Equals(m_SendSpecialPrices_YN) Then
                    Exit Property

                Else
                    m_SendSpecialPrices_YN = Value
                    NotifyPropertyChanged("SendSpecialPrices_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Stored as text, so leading zeros are kept. "0042" and "42" are different values and
    ''' replacing one with the other raises PLU_TX.
    ''' </summary>
    Public Property PLU_TX() As String
        Get
            PLU_TX = m_PLU_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_PLU_TX) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_PLU_TX) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_PLU_TX) Then
                If Value.Equals(m_PLU_TX) Then
                    Exit Property

                Else
                    m_PLU_TX = Value
                    NotifyPropertyChanged("PLU_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Changing this flag does not change Desc_TX or Scale_Desc_TX. Each of the three properties is
    ''' set only through its own setter.
    ''' </summary>
    Public Property Override_Desc_YN() As String
        Get
            Override_Desc_YN = m_Override_Desc_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Override_Desc_YN) Then
                m_Override_Desc_YN = Value
                NotifyPropertyChanged("Override_Desc_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Override_Desc_YN) Then
                m_Override_Desc_YN = Value
                NotifyPropertyChanged("Override_Desc_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Override_Desc_YN) Then
                If Value.Equals(m_Override_Desc_YN) Then
                    Exit Property

                Else
                    m_Override_Desc_YN = Value
                    NotifyPropertyChanged("Override_Desc_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is "Apple" and "apple" is assigned. The ordinal comparison sees a
    ''' change, so "apple" is stored.
    ''' </summary>
    Public Property Scale_Desc_TX() As String
        Get
            Scale_Desc_TX = m_Scale_Desc_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Scale_Desc_TX) Then
                m_Scale_Desc_TX = Value
                NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Scale_Desc_TX) Then
                m_Scale_Desc_TX = Value
                NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Scale_Desc_TX) Then
                If Value.Equals(m_Scale_Desc_TX) Then
                    Exit Property

                Else
                    m_Scale_Desc_TX = Value
                    NotifyPropertyChanged("Scale_Desc_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is Nothing and 0 is assigned. The first branch stores 0. A later
    ''' 0.0 compares equal and is not stored.
    ''' </summary>
    Public Property Wrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            If m_Wrapped_Tare_Wght_NR.HasValue = False Then
                Wrapped_Tare_Wght_NR = Nothing
            Else
                Wrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            ' Decimal equality ignores scale. Assigning 0.100 over 0.1 keeps 0.1 and raises no
            ' notification.
            If (Value.HasValue = True And m_Wrapped_Tare_Wght_NR.HasValue = False) Then
                m_Wrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf (Value.HasValue = False And m_Wrapped_Tare_Wght_NR.HasValue = True) Then
                m_Wrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf (Value.HasValue = True And m_Wrapped_Tare_Wght_NR.HasValue = True) Then
                If Value.Equals(m_Wrapped_Tare_Wght_NR) Then
                    Exit Property

                Else
                    m_Wrapped_Tare_Wght_NR = Value
                    NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Kept apart from Wrapped_Tare_Wght_NR. Setting one never changes the other.
    ''' </summary>
    Public Property Unwrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            If m_Unwrapped_Tare_Wght_NR.HasValue = False Then
                Unwrapped_Tare_Wght_NR = Nothing
            Else
                Unwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Unwrapped_Tare_Wght_NR.HasValue = False) Then
                m_Unwrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf (Value.HasValue = False And m_Unwrapped_Tare_Wght_NR.HasValue = True) Then
                m_Unwrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf (Value.HasValue = True And m_Unwrapped_Tare_Wght_NR.HasValue = True) Then
                If Value.Equals(m_Unwrapped_Tare_Wght_NR) Then
                    Exit Property

                Else
                    m_Unwrapped_Tare_Wght_NR = Value
                    NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Long text is handled the same way as short text. A single changed character anywhere makes
    ''' the ordinal comparison fail and the new text is stored.
    ''' </summary>
    Public Property Ingredients_TX() As String
        Get
            Ingredients_TX = m_Ingredients_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Ingredients_TX) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Ingredients_TX) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Ingredients_TX) Then
                If Value.Equals(m_Ingredients_TX) Then
                    Exit Property

                Else
                    m_Ingredients_TX = Value
                    NotifyPropertyChanged("Ingredients_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Set independently of Ingredients_TX. Clearing the id leaves the text as it was.
    ''' </summary>
    Public Property Ingredients_ID() As Nullable(Of Decimal)
        Get
            If m_Ingredients_ID.HasValue = False Then
                Ingredients_ID = Nothing
            Else
                Ingredients_ID = m_Ingredients_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Ingredients_ID.HasValue = False) Then
                m_Ingredients_ID = Value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf (Value.HasValue = False And m_Ingredients_ID.HasValue = True) Then
                m_Ingredients_ID = Value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf (Value.HasValue = True And m_Ingredients_ID.HasValue = True) Then
                If Value.Equals(m_Ingredients_ID) Then
                    Exit Property

                Else
                    m_Ingredients_ID = Value
                    NotifyPropertyChanged("Ingredients_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Stored as text, so values such as "7" and "07" count as different values and are not read as
    ''' numbers.
    ''' </summary>
    Public Property Shelf_Life_TX() As String
        Get
            Shelf_Life_TX = m_Shelf_Life_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Shelf_Life_TX) Then
                m_Shelf_Life_TX = Value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Shelf_Life_TX) Then
                m_Shelf_Life_TX = Value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Shelf_Life_TX) Then
                If Value.Equals(m_Shelf_Life_TX) Then
                    Exit Property

                Else
                    m_Shelf_Life_TX = Value
                    NotifyPropertyChanged("Shelf_Life_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is "30" and "30" is assigned. It is equal, so the setter leaves
    ''' with no notification.
    ''' </summary>
    Public Property Product_Life_TX() As String
        Get
            Product_Life_TX = m_Product_Life_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Product_Life_TX) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Product_Life_TX) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Product_Life_TX) Then
                If Value.Equals(m_Product_Life_TX) Then
                    Exit Property

                Else
                    m_Product_Life_TX = Value
                    NotifyPropertyChanged("Product_Life_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is 10 and 10.0 is assigned. It is equal, so the field keeps 10.
    ''' </summary>
    Public Property Dept_Num_ID() As Nullable(Of Decimal)
        Get
            If m_Dept_Num_ID.HasValue = False Then
                Dept_Num_ID = Nothing
            Else
                Dept_Num_ID = m_Dept_Num_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Dept_Num_ID.HasValue = False) Then
                m_Dept_Num_ID = Value
                NotifyPropertyChanged("Dept_Num_ID")
            ElseIf (Value.HasValue = False And m_Dept_Num_ID.HasValue = True) Then
                m_Dept_Num_ID = Value
                NotifyPropertyChanged("Dept_Num_ID")
            ElseIf (Value.HasValue = True And m_Dept_Num_ID.HasValue = True) Then
                If Value.Equals(m_Dept_Num_ID) Then
                    Exit Property

                Else
                    m_Dept_Num_ID = Value
                    NotifyPropertyChanged("Dept_Num_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is Nothing and 0.25 is assigned. The first branch stores 0.25 and
    ''' raises Target_Margin_NR.
    ''' </summary>
    Public Property Target_Margin_NR() As Nullable(Of Decimal)
        Get
            If m_Target_Margin_NR.HasValue = False Then
                Target_Margin_NR = Nothing
            Else
                Target_Margin_NR = m_Target_Margin_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            ' Decimal equality ignores scale. With a stored margin of 0.25, assigning 0.250 counts
            ' as no change, and 0.25 is what GetDto later sends.
            If (Value.HasValue = True And m_Target_Margin_NR.HasValue = False) Then
                m_Target_Margin_NR = Value
                NotifyPropertyChanged("Target_Margin_NR")
            ElseIf (Value.HasValue = False And m_Target_Margin_NR.HasValue = True) Then
                m_Target_Margin_NR = Value
                NotifyPropertyChanged("Target_Margin_NR")
            ElseIf (Value.HasValue = True And m_Target_Margin_NR.HasValue = True) Then
                If Value.Equals(m_Target_Margin_NR) Then
                    Exit Property

                Else
                    m_Target_Margin_NR = Value
                    NotifyPropertyChanged("Target_Margin_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Separate from Ingredients_TX. Each has its own field, snapshot and Original copy.
    ''' </summary>
    Public Property Store_Ingredients_TX() As String
        Get
            Store_Ingredients_TX = m_Store_Ingredients_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Store_Ingredients_TX) Then
                m_Store_Ingredients_TX = Value
                NotifyPropertyChanged("Store_Ingredients_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Store_Ingredients_TX) Then
                m_Store_Ingredients_TX = Value
                NotifyPropertyChanged("Store_Ingredients_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Store_Ingredients_TX) Then
                If Value.Equals(m_Store_Ingredients_TX) Then
                    Exit Property

                Else
                    m_Store_Ingredients_TX = Value
                    NotifyPropertyChanged("Store_Ingredients_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Separate from Name_TX. Setting one does not affect the other.
    ''' </summary>
    Public Property Store_Name_TX() As String
        Get
            Store_Name_TX = m_Store_Name_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Store_Name_TX) Then
                m_Store_Name_TX = Value
                NotifyPropertyChanged("Store_Name_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Store_Name_TX) Then
                m_Store_Name_TX = Value
                NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Store_Name_TX) Then
                If Value.Equals(m_Store_Name_TX) Then
                    Exit Property

                Else
                    m_Store_Name_TX = Value
                    NotifyPropertyChanged("Store_Name_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Text flag. Assigning Nothing over "Y" clears it through the second branch, and a later ""
    ''' leaves it at Nothing.
    ''' </summary>
    Public Property No_Name_Overwrite_YN() As String
        Get
            No_Name_Overwrite_YN = m_No_Name_Overwrite_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_No_Name_Overwrite_YN) Then
                m_No_Name_Overwrite_YN = Value
                NotifyPropertyChanged("No_Name_Overwrite_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_No_Name_Overwrite_YN) Then
                m_No_Name_Overwrite_YN = Value
                NotifyPropertyChanged("No_Name_Overwrite_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_No_Name_Overwrite_YN) Then
                If Value.Equals(m_No_Name_Overwrite_YN) Then
                    Exit Property

                Else
                    m_No_Name_Overwrite_YN = Value
                    NotifyPropertyChanged("No_Name_Overwrite_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Follows the string rules. No other field in this class is changed when it changes.
    ''' </summary>
    Public Property No_Ingredients_Overwrite_YN() As String
        Get
            No_Ingredients_Overwrite_YN = m_No_Ingredients_Overwrite_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) Then
                m_No_Ingredients_Overwrite_YN = Value
                NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) Then
                m_No_Ingredients_Overwrite_YN = Value
                NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) Then
                If Value.Equals(m_No_Ingredients_Overwrite_YN) Then
                    Exit Property

                Else
                    m_No_Ingredients_Overwrite_YN = Value
                    NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: "A" is stored and "B" is assigned. The third branch stores "B" and raises
    ''' Label_Format_TX once.
    ''' </summary>
    Public Property Label_Format_TX() As String
        Get
            Label_Format_TX = m_Label_Format_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Label_Format_TX) Then
                m_Label_Format_TX = Value
                NotifyPropertyChanged("Label_Format_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Label_Format_TX) Then
                m_Label_Format_TX = Value
                NotifyPropertyChanged("Label_Format_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Label_Format_TX) Then
                If Value.Equals(m_Label_Format_TX) Then
                    Exit Property

                Else
                    m_Label_Format_TX = Value
                    NotifyPropertyChanged("Label_Format_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Text flag, stored as given. "Y", "y" and "Yes" are three different values to this setter.
    ''' </summary>
    Public Property Update_Base_Case_Costs_YN() As String
        Get
            Update_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Update_Base_Case_Costs_YN) Then
                m_Update_Base_Case_Costs_YN = Value
                NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Update_Base_Case_Costs_YN) Then
                m_Update_Base_Case_Costs_YN = Value
                NotifyPropertyChanged("Update_Base_Case_Costs_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Update_Base_Case_Costs_YN) Then
                If Value.Equals(m_Update_Base_Case_Costs_YN) Then
                    Exit Property

                Else
                    m_Update_Base_Case_Costs_YN = Value
                    NotifyPropertyChanged("Update_Base_Case_Costs_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Changing this flag raises only Auto_Update_Cost_YN. No cost values are kept in this class,
    ''' so nothing else is recalculated.
    ''' </summary>
    Public Property Auto_Update_Cost_YN() As String
        Get
            Auto_Update_Cost_YN = m_Auto_Update_Cost_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Auto_Update_Cost_YN) Then
                m_Auto_Update_Cost_YN = Value
                NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Auto_Update_Cost_YN) Then
                m_Auto_Update_Cost_YN = Value
                NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Auto_Update_Cost_YN) Then
                If Value.Equals(m_Auto_Update_Cost_YN) Then
                    Exit Property

                Else
                    m_Auto_Update_Cost_YN = Value
                    NotifyPropertyChanged("Auto_Update_Cost_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is "N" and "N" is loaded again from a dto. The setter exits with
    ''' no notification, so a reload of the same value raises nothing.
    ''' </summary>
    Public Property Force_Tare_YN() As String
        Get
            Force_Tare_YN = m_Force_Tare_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Force_Tare_YN) Then
                m_Force_Tare_YN = Value
                NotifyPropertyChanged("Force_Tare_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Force_Tare_YN) Then
                m_Force_Tare_YN = Value
                NotifyPropertyChanged("Force_Tare_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Force_Tare_YN) Then
                If Value.Equals(m_Force_Tare_YN) Then
                    Exit Property

                Else
                    m_Force_Tare_YN = Value
                    NotifyPropertyChanged("Force_Tare_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Independent of Web_Deactivate_YN. Both can be set to any combination of values.
    ''' </summary>
    Public Property Web_Item_YN() As String
        Get
            Web_Item_YN = m_Web_Item_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Web_Item_YN) Then
                m_Web_Item_YN = Value
                NotifyPropertyChanged("Web_Item_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Web_Item_YN) Then
                m_Web_Item_YN = Value
                NotifyPropertyChanged("Web_Item_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Web_Item_YN) Then
                If Value.Equals(m_Web_Item_YN) Then
                    Exit Property

                Else
                    m_Web_Item_YN = Value
                    NotifyPropertyChanged("Web_Item_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is Nothing and a dto brings Nothing. No branch matches and no
    ''' notification is raised.
    ''' </summary>
    Public Property Ref_Web_Category_ID() As Nullable(Of Decimal)
        Get
            If m_Ref_Web_Category_ID.HasValue = False Then
                Ref_Web_Category_ID = Nothing
            Else
                Ref_Web_Category_ID = m_Ref_Web_Category_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Ref_Web_Category_ID.HasValue = False) Then
                m_Ref_Web_Category_ID = Value
                NotifyPropertyChanged("Ref_Web_Category_ID")
            ElseIf (Value.HasValue = False And m_Ref_Web_Category_ID.HasValue = True) Then
                m_Ref_Web_Category_ID = Value
                NotifyPropertyChanged("Ref_Web_Category_ID")
            ElseIf (Value.HasValue = True And m_Ref_Web_Category_ID.HasValue = True) Then
                If Value.Equals(m_Ref_Web_Category_ID) Then
                    Exit Property

                Else
                    m_Ref_Web_Category_ID = Value
                    NotifyPropertyChanged("Ref_Web_Category_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Follows the string rules. An assignment of "" over Nothing is ignored, whether it comes from
    ''' a dto or a form.
    ''' </summary>
    Public Property Prompt_For_Description_YN() As String
        Get
            Prompt_For_Description_YN = m_Prompt_For_Description_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Prompt_For_Description_YN) Then
                m_Prompt_For_Description_YN = Value
                NotifyPropertyChanged("Prompt_For_Description_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Prompt_For_Description_YN) Then
                m_Prompt_For_Description_YN = Value
                NotifyPropertyChanged("Prompt_For_Description_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Prompt_For_Description_YN) Then
                If Value.Equals(m_Prompt_For_Description_YN) Then
                    Exit Property

                Else
                    m_Prompt_For_Description_YN = Value
                    NotifyPropertyChanged("Prompt_For_Description_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Stored as text, so "2" and "2.0" differ and replacing one with the other raises a
    ''' notification.
    ''' </summary>
    Public Property Serving_Size_Per_Container_TX() As String
        Get
            Serving_Size_Per_Container_TX = m_Serving_Size_Per_Container_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Serving_Size_Per_Container_TX) Then
                m_Serving_Size_Per_Container_TX = Value
                NotifyPropertyChanged("Serving_Size_Per_Container_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Serving_Size_Per_Container_TX) Then
                m_Serving_Size_Per_Container_TX = Value
                NotifyPropertyChanged("Serving_Size_Per_Container_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Serving_Size_Per_Container_TX) Then
                If Value.Equals(m_Serving_Size_Per_Container_TX) Then
                    Exit Property

                Else
                    m_Serving_Size_Per_Container_TX = Value
                    NotifyPropertyChanged("Serving_Size_Per_Container_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is "cup" and "Cup" is assigned. The comparison is case-sensitive,
    ''' so "Cup" is stored.
    ''' </summary>
    Public Property Serving_Size_Name_TX() As String
        Get
            Serving_Size_Name_TX = m_Serving_Size_Name_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Serving_Size_Name_TX) Then
                m_Serving_Size_Name_TX = Value
                NotifyPropertyChanged("Serving_Size_Name_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Serving_Size_Name_TX) Then
                m_Serving_Size_Name_TX = Value
                NotifyPropertyChanged("Serving_Size_Name_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Serving_Size_Name_TX) Then
                If Value.Equals(m_Serving_Size_Name_TX) Then
                    Exit Property

                Else
                    m_Serving_Size_Name_TX = Value
                    NotifyPropertyChanged("Serving_Size_Name_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Separate from Label_Format_TX, with its own snapshot and Original copy.
    ''' </summary>
    Public Property Label_Format2_TX() As String
        Get
            Label_Format2_TX = m_Label_Format2_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Label_Format2_TX) Then
                m_Label_Format2_TX = Value
                NotifyPropertyChanged("Label_Format2_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Label_Format2_TX) Then
                m_Label_Format2_TX = Value
                NotifyPropertyChanged("Label_Format2_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Label_Format2_TX) Then
                If Value.Equals(m_Label_Format2_TX) Then
                    Exit Property

                Else
                    m_Label_Format2_TX = Value
                    NotifyPropertyChanged("Label_Format2_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is 8 and 9 is assigned. The third branch stores 9 and raises
    ''' Web_Link_ID.
    ''' </summary>
    Public Property Web_Link_ID() As Nullable(Of Decimal)
        Get
            If m_Web_Link_ID.HasValue = False Then
                Web_Link_ID = Nothing
            Else
                Web_Link_ID = m_Web_Link_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Web_Link_ID.HasValue = False) Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf (Value.HasValue = False And m_Web_Link_ID.HasValue = True) Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf (Value.HasValue = True And m_Web_Link_ID.HasValue = True) Then
                If Value.Equals(m_Web_Link_ID) Then
                    Exit Property

                Else
                    m_Web_Link_ID = Value
                    NotifyPropertyChanged("Web_Link_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Text flag. Only a change between empty and non-empty, or between two different non-empty
    ''' strings, is stored.
    ''' </summary>
    Public Property Serialize_YN() As String
        Get
            Serialize_YN = m_Serialize_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Serialize_YN) Then
                m_Serialize_YN = Value
                NotifyPropertyChanged("Serialize_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Serialize_YN) Then
                m_Serialize_YN = Value
                NotifyPropertyChanged("Serialize_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Serialize_YN) Then
                If Value.Equals(m_Serialize_YN) Then
                    Exit Property

                Else
                    m_Serialize_YN = Value
                    NotifyPropertyChanged("Serialize_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' No lookup or check of the template id. Any decimal is stored.
    ''' </summary>
    Public Property Master_Mfg_Template_ID() As Nullable(Of Decimal)
        Get
            If m_Master_Mfg_Template_ID.HasValue = False Then
                Master_Mfg_Template_ID = Nothing
            Else
                Master_Mfg_Template_ID = m_Master_Mfg_Template_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Master_Mfg_Template_ID.HasValue = False) Then
                m_Master_Mfg_Template_ID = Value
                NotifyPropertyChanged("Master_Mfg_Template_ID")
            ElseIf (Value.HasValue = False And m_Master_Mfg_Template_ID.HasValue = True) Then
                m_Master_Mfg_Template_ID = Value
                NotifyPropertyChanged("Master_Mfg_Template_ID")
            ElseIf (Value.HasValue = True And m_Master_Mfg_Template_ID.HasValue = True) Then
                If Value.Equals(m_Master_Mfg_Template_ID) Then
                    Exit Property

                Else
                    m_Master_Mfg_Template_ID = Value
                    NotifyPropertyChanged("Master_Mfg_Template_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Independent of Tax1_ID to Tax3_ID and of Tax5_ID and Tax6_ID. Each raises its own
    ''' notification name.
    ''' </summary>
    Public Property Tax4_ID() As Nullable(Of Decimal)
        Get
            If m_Tax4_ID.HasValue = False Then
                Tax4_ID = Nothing
            Else
                Tax4_ID = m_Tax4_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Tax4_ID.HasValue = False) Then
                m_Tax4_ID = Value
                NotifyPropertyChanged("Tax4_ID")
            ElseIf (Value.HasValue = False And m_Tax4_ID.HasValue = True) Then
                m_Tax4_ID = Value
                NotifyPropertyChanged("Tax4_ID")
            ElseIf (Value.HasValue = True And m_Tax4_ID.HasValue = True) Then
                If Value.Equals(m_Tax4_ID) Then
                    Exit Property

                Else
                    m_Tax4_ID = Value
                    NotifyPropertyChanged("Tax4_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is Nothing and 1 is assigned. The first branch stores 1.
    ''' </summary>
    Public Property Tax5_ID() As Nullable(Of Decimal)
        Get
            If m_Tax5_ID.HasValue = False Then
                Tax5_ID = Nothing
            Else
                Tax5_ID = m_Tax5_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Tax5_ID.HasValue = False) Then
                m_Tax5_ID = Value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf (Value.HasValue = False And m_Tax5_ID.HasValue = True) Then
                m_Tax5_ID = Value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf (Value.HasValue = True And m_Tax5_ID.HasValue = True) Then
                If Value.Equals(m_Tax5_ID) Then
                    Exit Property

                Else
                    m_Tax5_ID = Value
                    NotifyPropertyChanged("Tax5_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is 1 and Nothing is assigned. The second branch clears it.
    ''' </summary>
    Public Property Tax6_ID() As Nullable(Of Decimal)
        Get
            If m_Tax6_ID.HasValue = False Then
                Tax6_ID = Nothing
            Else
                Tax6_ID = m_Tax6_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Tax6_ID.HasValue = False) Then
                m_Tax6_ID = Value
                NotifyPropertyChanged("Tax6_ID")
            ElseIf (Value.HasValue = False And m_Tax6_ID.HasValue = True) Then
                m_Tax6_ID = Value
                NotifyPropertyChanged("Tax6_ID")
            ElseIf (Value.HasValue = True And m_Tax6_ID.HasValue = True) Then
                If Value.Equals(m_Tax6_ID) Then
                    Exit Property

                Else
                    m_Tax6_ID = Value
                    NotifyPropertyChanged("Tax6_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is 100 and 100.00 arrives from a dto. It is equal, so the field
    ''' keeps 100 and nothing is raised.
    ''' </summary>
    Public Property StoreLiveCloud_Item_ID() As Nullable(Of Decimal)
        Get
            If m_StoreLiveCloud_Item_ID.HasValue = False Then
                StoreLiveCloud_Item_ID = Nothing
            Else
                StoreLiveCloud_Item_ID = m_StoreLiveCloud_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_StoreLiveCloud_Item_ID.HasValue = False) Then
                m_StoreLiveCloud_Item_ID = Value
                NotifyPropertyChanged("StoreLiveCloud_Item_ID")
            ElseIf (Value.HasValue = False And m_StoreLiveCloud_Item_ID.HasValue = True) Then
                m_StoreLiveCloud_Item_ID = Value
                NotifyPropertyChanged("StoreLiveCloud_Item_ID")
            ElseIf (Value.HasValue = True And m_StoreLiveCloud_Item_ID.HasValue = True) Then
                If Value.Equals(m_StoreLiveCloud_Item_ID) Then
                    Exit Property

                Else
                    m_StoreLiveCloud_Item_ID = Value
                    NotifyPropertyChanged("StoreLiveCloud_Item_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is Nothing and a date is assigned. It is stored through the first
    ''' branch. Assigning Nothing later clears it again.
    ''' </summary>
    Public Property StoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of Date)
        Get
            If m_StoreLiveCloud_LastLocalUpdate_DT.HasValue = False Then
                StoreLiveCloud_LastLocalUpdate_DT = Nothing
            Else
                StoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))

            If (Value.HasValue = True And m_StoreLiveCloud_LastLocalUpdate_DT.HasValue = False) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = Value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf (Value.HasValue = False And m_StoreLiveCloud_LastLocalUpdate_DT.HasValue = True) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = Value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf (Value.HasValue = True And m_StoreLiveCloud_LastLocalUpdate_DT.HasValue = True) Then
                ' Tick-based DateTime equality applies here as well. A value that differs from the
                ' stored one only in Kind is not stored.
                If Value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT) Then
                    Exit Property

                Else
                    m_StoreLiveCloud_LastLocalUpdate_DT = Value
                    NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is "7" and "07" is assigned. The strings differ, so "07" is stored
    ''' even though the numbers would be equal.
    ''' </summary>
    Public Property Web_Inventory_Item_ID() As String
        Get
            Web_Inventory_Item_ID = m_Web_Inventory_Item_ID
        End Get
        Set(ByVal Value As String)

            ' Stored as text, so the null and empty rules of the string setters apply. An empty id
            ' does not replace Nothing, and Nothing does not replace an empty id.
            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Web_Inventory_Item_ID) Then
                m_Web_Inventory_Item_ID = Value
                NotifyPropertyChanged("Web_Inventory_Item_ID")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Web_Inventory_Item_ID) Then
                m_Web_Inventory_Item_ID = Value
                NotifyPropertyChanged("Web_Inventory_Item_ID")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Web_Inventory_Item_ID) Then
                If Value.Equals(m_Web_Inventory_Item_ID) Then
                    Exit Property

                Else
                    m_Web_Inventory_Item_ID = Value
                    NotifyPropertyChanged("Web_Inventory_Item_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given. No trimming takes place before the comparison.
    ''' </summary>
    Public Property Website_Title_TX() As String
        Get
            Website_Title_TX = m_Website_Title_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Website_Title_TX) Then
                m_Website_Title_TX = Value
                NotifyPropertyChanged("Website_Title_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Website_Title_TX) Then
                m_Website_Title_TX = Value
                NotifyPropertyChanged("Website_Title_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Website_Title_TX) Then
                If Value.Equals(m_Website_Title_TX) Then
                    Exit Property

                Else
                    m_Website_Title_TX = Value
                    NotifyPropertyChanged("Website_Title_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is "blue-mug" and "Blue-Mug" is assigned. Ordinal comparison sees
    ''' a change.
    ''' </summary>
    Public Property Website_Handle_TX() As String
        Get
            Website_Handle_TX = m_Website_Handle_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Website_Handle_TX) Then
                m_Website_Handle_TX = Value
                NotifyPropertyChanged("Website_Handle_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Website_Handle_TX) Then
                m_Website_Handle_TX = Value
                NotifyPropertyChanged("Website_Handle_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Website_Handle_TX) Then
                If Value.Equals(m_Website_Handle_TX) Then
                    Exit Property

                Else
                    m_Website_Handle_TX = Value
                    NotifyPropertyChanged("Website_Handle_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is 1.5 and 1.50 is assigned. It is equal, so 1.5 stays and nothing
    ''' is raised.
    ''' </summary>
    Public Property Shipping_Weight_NR() As Nullable(Of Decimal)
        Get
            If m_Shipping_Weight_NR.HasValue = False Then
                Shipping_Weight_NR = Nothing
            Else
                Shipping_Weight_NR = m_Shipping_Weight_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Shipping_Weight_NR.HasValue = False) Then
                m_Shipping_Weight_NR = Value
                NotifyPropertyChanged("Shipping_Weight_NR")
            ElseIf (Value.HasValue = False And m_Shipping_Weight_NR.HasValue = True) Then
                m_Shipping_Weight_NR = Value
                NotifyPropertyChanged("Shipping_Weight_NR")
            ElseIf (Value.HasValue = True And m_Shipping_Weight_NR.HasValue = True) Then
                If Value.Equals(m_Shipping_Weight_NR) Then
                    Exit Property

                Else
                    m_Shipping_Weight_NR = Value
                    NotifyPropertyChanged("Shipping_Weight_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' A nullable decimal id with no check against other fields.
    ''' </summary>
    Public Property Ref_Web_Template_ID() As Nullable(Of Decimal)
        Get
            If m_Ref_Web_Template_ID.HasValue = False Then
                Ref_Web_Template_ID = Nothing
            Else
                Ref_Web_Template_ID = m_Ref_Web_Template_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Ref_Web_Template_ID.HasValue = False) Then
                m_Ref_Web_Template_ID = Value
                NotifyPropertyChanged("Ref_Web_Template_ID")
            ElseIf (Value.HasValue = False And m_Ref_Web_Template_ID.HasValue = True) Then
                m_Ref_Web_Template_ID = Value
                NotifyPropertyChanged("Ref_Web_Template_ID")
            ElseIf (Value.HasValue = True And m_Ref_Web_Template_ID.HasValue = True) Then
                If Value.Equals(m_Ref_Web_Template_ID) Then
                    Exit Property

                Else
                    m_Ref_Web_Template_ID = Value
                    NotifyPropertyChanged("Ref_Web_Template_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Length, width and height are three independent fields. Setting one does not require or
    ''' change the others.
    ''' </summary>
    Public Property Ship_Length_NR() As Nullable(Of Decimal)
        Get
            If m_Ship_Length_NR.HasValue = False Then
                Ship_Length_NR = Nothing
            Else
                Ship_Length_NR = m_Ship_Length_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Ship_Length_NR.HasValue = False) Then
                m_Ship_Length_NR = Value
                NotifyPropertyChanged("Ship_Length_NR")
            ElseIf (Value.HasValue = False And m_Ship_Length_NR.HasValue = True) Then
                m_Ship_Length_NR = Value
                NotifyPropertyChanged("Ship_Length_NR")
            ElseIf (Value.HasValue = True And m_Ship_Length_NR.HasValue = True) Then
                If Value.Equals(m_Ship_Length_NR) Then
                    Exit Property

                Else
                    m_Ship_Length_NR = Value
                    NotifyPropertyChanged("Ship_Length_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is 4 and 0 is assigned. 0 is a value, so the third branch stores
    ''' it and notifies.
    ''' </summary>
    Public Property Ship_Width_NR() As Nullable(Of Decimal)
        Get
            If m_Ship_Width_NR.HasValue = False Then
                Ship_Width_NR = Nothing
            Else
                Ship_Width_NR = m_Ship_Width_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Ship_Width_NR.HasValue = False) Then
                m_Ship_Width_NR = Value
                NotifyPropertyChanged("Ship_Width_NR")
            ElseIf (Value.HasValue = False And m_Ship_Width_NR.HasValue = True) Then
                m_Ship_Width_NR = Value
                NotifyPropertyChanged("Ship_Width_NR")
            ElseIf (Value.HasValue = True And m_Ship_Width_NR.HasValue = True) Then
                If Value.Equals(m_Ship_Width_NR) Then
                    Exit Property

                Else
                    m_Ship_Width_NR = Value
                    NotifyPropertyChanged("Ship_Width_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Nothing clears it through the second branch. Nothing assigned again afterwards matches no
    ''' branch.
    ''' </summary>
    Public Property Ship_Height_NR() As Nullable(Of Decimal)
        Get
            If m_Ship_Height_NR.HasValue = False Then
                Ship_Height_NR = Nothing
            Else
                Ship_Height_NR = m_Ship_Height_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Ship_Height_NR.HasValue = False) Then
                m_Ship_Height_NR = Value
                NotifyPropertyChanged("Ship_Height_NR")
            ElseIf (Value.HasValue = False And m_Ship_Height_NR.HasValue = True) Then
                m_Ship_Height_NR = Value
                NotifyPropertyChanged("Ship_Height_NR")
            ElseIf (Value.HasValue = True And m_Ship_Height_NR.HasValue = True) Then
                If Value.Equals(m_Ship_Height_NR) Then
                    Exit Property

                Else
                    m_Ship_Height_NR = Value
                    NotifyPropertyChanged("Ship_Height_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Follows the string rules. Text that differs only in a trailing space counts as a change.
    ''' </summary>
    Public Property SEO_Title_TX() As String
        Get
            SEO_Title_TX = m_SEO_Title_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_SEO_Title_TX) Then
                m_SEO_Title_TX = Value
                NotifyPropertyChanged("SEO_Title_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_SEO_Title_TX) Then
                m_SEO_Title_TX = Value
                NotifyPropertyChanged("SEO_Title_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_SEO_Title_TX) Then
                If Value.Equals(m_SEO_Title_TX) Then
                    Exit Property

                Else
                    m_SEO_Title_TX = Value
                    NotifyPropertyChanged("SEO_Title_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is "" and Nothing arrives from a dto. No branch matches and ""
    ''' stays.
    ''' </summary>
    Public Property SEO_Desc_TX() As String
        Get
            SEO_Desc_TX = m_SEO_Desc_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_SEO_Desc_TX) Then
                m_SEO_Desc_TX = Value
                NotifyPropertyChanged("SEO_Desc_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_SEO_Desc_TX) Then
                m_SEO_Desc_TX = Value
                NotifyPropertyChanged("SEO_Desc_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_SEO_Desc_TX) Then
                If Value.Equals(m_SEO_Desc_TX) Then
                    Exit Property

                Else
                    m_SEO_Desc_TX = Value
                    NotifyPropertyChanged("SEO_Desc_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Separate from Desc_TX and SEO_Desc_TX. Each is compared and stored on its own.
    ''' </summary>
    Public Property Web_Desc_TX() As String
        Get
            Web_Desc_TX = m_Web_Desc_TX
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Web_Desc_TX) Then
                m_Web_Desc_TX = Value
                NotifyPropertyChanged("Web_Desc_TX")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Web_Desc_TX) Then
                m_Web_Desc_TX = Value
                NotifyPropertyChanged("Web_Desc_TX")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Web_Desc_TX) Then
                If Value.Equals(m_Web_Desc_TX) Then
                    Exit Property

                Else
                    m_Web_Desc_TX = Value
                    NotifyPropertyChanged("Web_Desc_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Text flag stored as given. Any non-empty string that differs from the stored one is
    ''' accepted.
    ''' </summary>
    Public Property Depreciation_Item_YN() As String
        Get
            Depreciation_Item_YN = m_Depreciation_Item_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Depreciation_Item_YN) Then
                m_Depreciation_Item_YN = Value
                NotifyPropertyChanged("Depreciation_Item_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Depreciation_Item_YN) Then
                m_Depreciation_Item_YN = Value
                NotifyPropertyChanged("Depreciation_Item_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Depreciation_Item_YN) Then
                If Value.Equals(m_Depreciation_Item_YN) Then
                    Exit Property

                Else
                    m_Depreciation_Item_YN = Value
                    NotifyPropertyChanged("Depreciation_Item_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is 12 and 12.0 is assigned. It is equal, so nothing is stored.
    ''' </summary>
    Public Property Desc_Font_Size_NR() As Nullable(Of Decimal)
        Get
            If m_Desc_Font_Size_NR.HasValue = False Then
                Desc_Font_Size_NR = Nothing
            Else
                Desc_Font_Size_NR = m_Desc_Font_Size_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Desc_Font_Size_NR.HasValue = False) Then
                m_Desc_Font_Size_NR = Value
                NotifyPropertyChanged("Desc_Font_Size_NR")
            ElseIf (Value.HasValue = False And m_Desc_Font_Size_NR.HasValue = True) Then
                m_Desc_Font_Size_NR = Value
                NotifyPropertyChanged("Desc_Font_Size_NR")
            ElseIf (Value.HasValue = True And m_Desc_Font_Size_NR.HasValue = True) Then
                If Value.Equals(m_Desc_Font_Size_NR) Then
                    Exit Property

                Else
                    m_Desc_Font_Size_NR = Value
                    NotifyPropertyChanged("Desc_Font_Size_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Separate from Desc_Font_Size_NR. No rule here relates the two sizes.
    ''' </summary>
    Public Property Ingredient_Font_Size_NR() As Nullable(Of Decimal)
        Get
            If m_Ingredient_Font_Size_NR.HasValue = False Then
                Ingredient_Font_Size_NR = Nothing
            Else
                Ingredient_Font_Size_NR = m_Ingredient_Font_Size_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Ingredient_Font_Size_NR.HasValue = False) Then
                m_Ingredient_Font_Size_NR = Value
                NotifyPropertyChanged("Ingredient_Font_Size_NR")
            ElseIf (Value.HasValue = False And m_Ingredient_Font_Size_NR.HasValue = True) Then
                m_Ingredient_Font_Size_NR = Value
                NotifyPropertyChanged("Ingredient_Font_Size_NR")
            ElseIf (Value.HasValue = True And m_Ingredient_Font_Size_NR.HasValue = True) Then
                If Value.Equals(m_Ingredient_Font_Size_NR) Then
                    Exit Property

                Else
                    m_Ingredient_Font_Size_NR = Value
                    NotifyPropertyChanged("Ingredient_Font_Size_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Nullable decimal with no link to Parent_Item_ID or Item_ID. Nothing here compares them.
    ''' </summary>
    Public Property Web_Variant_Item_ID() As Nullable(Of Decimal)
        Get
            If m_Web_Variant_Item_ID.HasValue = False Then
                Web_Variant_Item_ID = Nothing
            Else
                Web_Variant_Item_ID = m_Web_Variant_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Web_Variant_Item_ID.HasValue = False) Then
                m_Web_Variant_Item_ID = Value
                NotifyPropertyChanged("Web_Variant_Item_ID")
            ElseIf (Value.HasValue = False And m_Web_Variant_Item_ID.HasValue = True) Then
                m_Web_Variant_Item_ID = Value
                NotifyPropertyChanged("Web_Variant_Item_ID")
            ElseIf (Value.HasValue = True And m_Web_Variant_Item_ID.HasValue = True) Then
                If Value.Equals(m_Web_Variant_Item_ID) Then
                    Exit Property

                Else
                    m_Web_Variant_Item_ID = Value
                    NotifyPropertyChanged("Web_Variant_Item_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is "Y" and "" is assigned. The second branch stores "", not
    ''' Nothing.
    ''' </summary>
    Public Property Force_Shelf_Life_YN() As String
        Get
            Force_Shelf_Life_YN = m_Force_Shelf_Life_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Force_Shelf_Life_YN) Then
                m_Force_Shelf_Life_YN = Value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Force_Shelf_Life_YN) Then
                m_Force_Shelf_Life_YN = Value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Force_Shelf_Life_YN) Then
                If Value.Equals(m_Force_Shelf_Life_YN) Then
                    Exit Property

                Else
                    m_Force_Shelf_Life_YN = Value
                    NotifyPropertyChanged("Force_Shelf_Life_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Independent of Force_Shelf_Life_YN. Each flag raises only its own notification.
    ''' </summary>
    Public Property Force_Product_Life_YN() As String
        Get
            Force_Product_Life_YN = m_Force_Product_Life_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Force_Product_Life_YN) Then
                m_Force_Product_Life_YN = Value
                NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Force_Product_Life_YN) Then
                m_Force_Product_Life_YN = Value
                NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Force_Product_Life_YN) Then
                If Value.Equals(m_Force_Product_Life_YN) Then
                    Exit Property

                Else
                    m_Force_Product_Life_YN = Value
                    NotifyPropertyChanged("Force_Product_Life_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is Nothing and 3 is assigned. The first branch stores 3.
    ''' </summary>
    Public Property Tax_Category_Code_ID() As Nullable(Of Decimal)
        Get
            If m_Tax_Category_Code_ID.HasValue = False Then
                Tax_Category_Code_ID = Nothing
            Else
                Tax_Category_Code_ID = m_Tax_Category_Code_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Tax_Category_Code_ID.HasValue = False) Then
                m_Tax_Category_Code_ID = Value
                NotifyPropertyChanged("Tax_Category_Code_ID")
            ElseIf (Value.HasValue = False And m_Tax_Category_Code_ID.HasValue = True) Then
                m_Tax_Category_Code_ID = Value
                NotifyPropertyChanged("Tax_Category_Code_ID")
            ElseIf (Value.HasValue = True And m_Tax_Category_Code_ID.HasValue = True) Then
                If Value.Equals(m_Tax_Category_Code_ID) Then
                    Exit Property

                Else
                    m_Tax_Category_Code_ID = Value
                    NotifyPropertyChanged("Tax_Category_Code_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Changing the flag raises only DeleteFromScale_YN. TransmitToScale_YN is not touched.
    ''' </summary>
    Public Property DeleteFromScale_YN() As String
        Get
            DeleteFromScale_YN = m_DeleteFromScale_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_DeleteFromScale_YN) Then
                m_DeleteFromScale_YN = Value
                NotifyPropertyChanged("DeleteFromScale_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_DeleteFromScale_YN) Then
                m_DeleteFromScale_YN = Value
                NotifyPropertyChanged("DeleteFromScale_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_DeleteFromScale_YN) Then
                If Value.Equals(m_DeleteFromScale_YN) Then
                    Exit Property

                Else
                    m_DeleteFromScale_YN = Value
                    NotifyPropertyChanged("DeleteFromScale_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is 6 and Nothing is assigned. The second branch clears it.
    ''' </summary>
    Public Property Nutrition_Facts_ID() As Nullable(Of Decimal)
        Get
            If m_Nutrition_Facts_ID.HasValue = False Then
                Nutrition_Facts_ID = Nothing
            Else
                Nutrition_Facts_ID = m_Nutrition_Facts_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Nutrition_Facts_ID.HasValue = False) Then
                m_Nutrition_Facts_ID = Value
                NotifyPropertyChanged("Nutrition_Facts_ID")
            ElseIf (Value.HasValue = False And m_Nutrition_Facts_ID.HasValue = True) Then
                m_Nutrition_Facts_ID = Value
                NotifyPropertyChanged("Nutrition_Facts_ID")
            ElseIf (Value.HasValue = True And m_Nutrition_Facts_ID.HasValue = True) Then
                If Value.Equals(m_Nutrition_Facts_ID) Then
                    Exit Property

                Else
                    m_Nutrition_Facts_ID = Value
                    NotifyPropertyChanged("Nutrition_Facts_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Follows the string rules. Nothing over "" is ignored and "" over Nothing is ignored.
    ''' </summary>
    Public Property Dont_Send_Nutrifacts_YN() As String
        Get
            Dont_Send_Nutrifacts_YN = m_Dont_Send_Nutrifacts_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Dont_Send_Nutrifacts_YN) Then
                m_Dont_Send_Nutrifacts_YN = Value
                NotifyPropertyChanged("Dont_Send_Nutrifacts_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Dont_Send_Nutrifacts_YN) Then
                m_Dont_Send_Nutrifacts_YN = Value
                NotifyPropertyChanged("Dont_Send_Nutrifacts_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Dont_Send_Nutrifacts_YN) Then
                If Value.Equals(m_Dont_Send_Nutrifacts_YN) Then
                    Exit Property

                Else
                    m_Dont_Send_Nutrifacts_YN = Value
                    NotifyPropertyChanged("Dont_Send_Nutrifacts_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is 2 and 2 arrives again. Exit Property is taken and nothing is
    ''' raised.
    ''' </summary>
    Public Property Store_Catalog_ID() As Nullable(Of Decimal)
        Get
            If m_Store_Catalog_ID.HasValue = False Then
                Store_Catalog_ID = Nothing
            Else
                Store_Catalog_ID = m_Store_Catalog_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Store_Catalog_ID.HasValue = False) Then
                m_Store_Catalog_ID = Value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf (Value.HasValue = False And m_Store_Catalog_ID.HasValue = True) Then
                m_Store_Catalog_ID = Value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf (Value.HasValue = True And m_Store_Catalog_ID.HasValue = True) Then
                If Value.Equals(m_Store_Catalog_ID) Then
                    Exit Property

                Else
                    m_Store_Catalog_ID = Value
                    NotifyPropertyChanged("Store_Catalog_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' The setter does not compare this value with Item_ID, so an item can hold its own id here.
    ''' </summary>
    Public Property Parent_Item_ID() As Nullable(Of Decimal)
        Get
            If m_Parent_Item_ID.HasValue = False Then
                Parent_Item_ID = Nothing
            Else
                Parent_Item_ID = m_Parent_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue = True And m_Parent_Item_ID.HasValue = False) Then
                m_Parent_Item_ID = Value
                NotifyPropertyChanged("Parent_Item_ID")
            ElseIf (Value.HasValue = False And m_Parent_Item_ID.HasValue = True) Then
                m_Parent_Item_ID = Value
                NotifyPropertyChanged("Parent_Item_ID")
            ElseIf (Value.HasValue = True And m_Parent_Item_ID.HasValue = True) Then
                If Value.Equals(m_Parent_Item_ID) Then
                    Exit Property

                Else
                    m_Parent_Item_ID = Value
                    NotifyPropertyChanged("Parent_Item_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: the stored value is Nothing and "Y" is assigned. The first branch stores "Y".
    ''' </summary>
    Public Property Show_Description_On_Invoice_YN() As String
        Get
            Show_Description_On_Invoice_YN = m_Show_Description_On_Invoice_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Show_Description_On_Invoice_YN) Then
                m_Show_Description_On_Invoice_YN = Value
                NotifyPropertyChanged("Show_Description_On_Invoice_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Show_Description_On_Invoice_YN) Then
                m_Show_Description_On_Invoice_YN = Value
                NotifyPropertyChanged("Show_Description_On_Invoice_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Show_Description_On_Invoice_YN) Then
                If Value.Equals(m_Show_Description_On_Invoice_YN) Then
                    Exit Property

                Else
                    m_Show_Description_On_Invoice_YN = Value
                    NotifyPropertyChanged("Show_Description_On_Invoice_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Independent of Activ_YN and Web_Item_YN. No setter updates the others.
    ''' </summary>
    Public Property Web_Deactivate_YN() As String
        Get
            Web_Deactivate_YN = m_Web_Deactivate_YN
        End Get
        Set(ByVal Value As String)

            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_Web_Deactivate_YN) Then
                m_Web_Deactivate_YN = Value
                NotifyPropertyChanged("Web_Deactivate_YN")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Web_Deactivate_YN) Then
                m_Web_Deactivate_YN = Value
                NotifyPropertyChanged("Web_Deactivate_YN")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_Web_Deactivate_YN) Then
                If Value.Equals(m_Web_Deactivate_YN) Then
                    Exit Property

                Else
                    m_Web_Deactivate_YN = Value
                    NotifyPropertyChanged("Web_Deactivate_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Example: a lowercase value is stored and the same text in uppercase is assigned. Ordinal
    ''' comparison sees a change and stores the new text.
    ''' </summary>
    Public Property EBMS_GUID() As String
        Get
            EBMS_GUID = m_EBMS_GUID
        End Get
        Set(ByVal Value As String)

            ' Stored as text and compared ordinally. Two strings that differ only in letter case
            ' count as different values.
            If Not [String].IsNullOrEmpty(Value) And [String].IsNullOrEmpty(m_EBMS_GUID) Then
                m_EBMS_GUID = Value
                NotifyPropertyChanged("EBMS_GUID")
            ElseIf [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_EBMS_GUID) Then
                m_EBMS_GUID = Value
                NotifyPropertyChanged("EBMS_GUID")
            ElseIf Not [String].IsNullOrEmpty(Value) And Not [String].IsNullOrEmpty(m_EBMS_GUID) Then
                If Value.Equals(m_EBMS_GUID) Then
                    Exit Property

                Else
                    m_EBMS_GUID = Value
                    NotifyPropertyChanged("EBMS_GUID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' These return the values from the last AcceptChanges, not the BeginEdit snapshot. They are
    ''' Nothing before the first AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            ' Returns Nothing both before the first AcceptChanges and when the accepted id was
            ' Nothing. A caller cannot tell these two cases apart from this property alone.
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            ' Example: "Milk" was accepted and Name_TX is now "Cream". This property returns
            ' "Milk".
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDesc_TX() As String
        Get
            Return m_OrgDesc_TX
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

    Public ReadOnly Property OriginalRef_Unit_CD() As Nullable(Of Decimal)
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

    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Custom_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Custom_ID
        End Get
    End Property

    Public ReadOnly Property OriginalImage_Url_TX() As String
        Get
            Return m_OrgImage_Url_TX
        End Get
    End Property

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

    ''' <summary>
    ''' Returns the accepted DateTime with its Kind. The getter does no conversion.
    ''' </summary>
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalDeposit_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDeposit_Item_ID
        End Get
    End Property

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
            ' Returns the accepted text as it is. Leading zeros survive, because the value is
            ' never parsed.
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

    Public ReadOnly Property OriginalWrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgWrapped_Tare_Wght_NR
        End Get
    End Property

    Public ReadOnly Property OriginalUnwrapped_Tare_Wght_NR() As Nullable(Of Decimal)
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

    Public ReadOnly Property OriginalTarget_Margin_NR() As Nullable(Of Decimal)
        Get
            ' Returns the accepted margin in the scale it had when it was stored, for example
            ' 0.250 if that was the first value stored.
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

    Public ReadOnly Property OriginalForce_Tare_YN() As String
        Get
            Return m_OrgForce_Tare_YN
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

    Public ReadOnly Property OriginalServing_Size_Per_Container_TX() As String
        Get
            Return m_OrgServing_Size_Per_Container_TX
        End Get
    End Property

    Public ReadOnly Property OriginalServing_Size_Name_TX() As String
        Get
            Return m_OrgServing_Size_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLabel_Format2_TX() As String
        Get
            Return m_OrgLabel_Format2_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Link_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWeb_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSerialize_YN() As String
        Get
            Return m_OrgSerialize_YN
        End Get
    End Property

    Public ReadOnly Property OriginalMaster_Mfg_Template_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMaster_Mfg_Template_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax4_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax4_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax5_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax5_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax6_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax6_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStoreLiveCloud_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStoreLiveCloud_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of Date)
        Get
            ' Nothing before the first AcceptChanges and when the accepted date was Nothing.
            Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Inventory_Item_ID() As String
        Get
            Return m_OrgWeb_Inventory_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWebsite_Title_TX() As String
        Get
            Return m_OrgWebsite_Title_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWebsite_Handle_TX() As String
        Get
            Return m_OrgWebsite_Handle_TX
        End Get
    End Property

    Public ReadOnly Property OriginalShipping_Weight_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgShipping_Weight_NR
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Web_Template_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Web_Template_ID
        End Get
    End Property

    Public ReadOnly Property OriginalShip_Length_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgShip_Length_NR
        End Get
    End Property

    Public ReadOnly Property OriginalShip_Width_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgShip_Width_NR
        End Get
    End Property

    Public ReadOnly Property OriginalShip_Height_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgShip_Height_NR
        End Get
    End Property

    Public ReadOnly Property OriginalSEO_Title_TX() As String
        Get
            Return m_OrgSEO_Title_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSEO_Desc_TX() As String
        Get
            Return m_OrgSEO_Desc_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Desc_TX() As String
        Get
            Return m_OrgWeb_Desc_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDepreciation_Item_YN() As String
        Get
            Return m_OrgDepreciation_Item_YN
        End Get
    End Property

    Public ReadOnly Property OriginalDesc_Font_Size_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgDesc_Font_Size_NR
        End Get
    End Property

    Public ReadOnly Property OriginalIngredient_Font_Size_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgIngredient_Font_Size_NR
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Variant_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWeb_Variant_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalForce_Shelf_Life_YN() As String
        Get
            Return m_OrgForce_Shelf_Life_YN
        End Get
    End Property

    Public ReadOnly Property OriginalForce_Product_Life_YN() As String
        Get
            Return m_OrgForce_Product_Life_YN
        End Get
    End Property

    Public ReadOnly Property OriginalTax_Category_Code_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax_Category_Code_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDeleteFromScale_YN() As String
        Get
            Return m_OrgDeleteFromScale_YN
        End Get
    End Property

    Public ReadOnly Property OriginalNutrition_Facts_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgNutrition_Facts_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDont_Send_Nutrifacts_YN() As String
        Get
            Return m_OrgDont_Send_Nutrifacts_YN
        End Get
    End Property

    Public ReadOnly Property OriginalStore_Catalog_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_Catalog_ID
        End Get
    End Property

    Public ReadOnly Property OriginalParent_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgParent_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalShow_Description_On_Invoice_YN() As String
        Get
            Return m_OrgShow_Description_On_Invoice_YN
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Deactivate_YN() As String
        Get
            Return m_OrgWeb_Deactivate_YN
        End Get
    End Property

    Public ReadOnly Property OriginalEBMS_GUID() As String
        Get
            ' Returns the accepted text. Case is kept exactly as stored.
            Return m_OrgEBMS_GUID
        End Get
    End Property

#End Region 'Methods

    ''' <returns>
    ''' It returns the Item_ID 
    ''' </returns>    
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Returns Item_ID boxed. It is Nothing while the item has no id.
            PkId = Item_ID
        End Get
    End Property


#Region "   Methods"

    ''' <summary>
    ''' Loads the item from a transfer object and then accepts the loaded values as the original
    ''' ones. Use the two-argument overload with Accept set to False to keep the earlier originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoItem)
        ' With Accept set to True, the loaded values become the originals, so right after this
        ' call every Original property equals its current property.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Fills this item from the transfer object. The dto must not be Nothing, because its members
    ''' are read straight after StartDataLoad has run. Every value goes through the property
    ''' setters, so the setters' null and empty rules apply. A Nothing or empty string in the dto
    ''' does not replace a stored Nothing or empty string. A Nothing number or date in the dto
    ''' clears the stored one.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoItem, _
                               ByVal Accept As Boolean)

        ' Every assignment below happens between StartDataLoad and EndDataLoad, so the base class
        ' can tell this bulk load apart from user edits.
        StartDataLoad()

        ' Keeps a reference to the dto that was loaded. The next GetDto call replaces it with a
        ' newly built object.
        m_Dto = dto
        ' Set through the property, which has no change check, so after a load this item's DtoGUID
        ' always equals the dto's.
        DtoGUID = dto.DtoGUID
        ' The deleted flag is taken from the dto before any field, so it is already in place while
        ' the field values load.
        IsDeleted = dto.IsDeleted
        ' Passing through the setter means an unchanged id raises no notification.
        Item_ID = dto.Item_ID
        ' Passing through the setter means a dto name of "" leaves a stored Nothing in place, and
        ' the other way round.
        Name_TX = dto.Name_TX
        ' Example: the stored value is "Red" and the dto brings "Blue". It is stored and notified
        ' while the load is open.
        Desc_TX = dto.Desc_TX
        ' Example: the stored value is 5 and the dto brings Nothing. The second setter branch
        ' clears the category.
        Category_ID = dto.Category_ID
        Sub_Category_ID = dto.Sub_Category_ID
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Ref_Unit_CD = dto.Ref_Unit_CD
        Color_ID = dto.Color_ID
        Mfg_ID = dto.Mfg_ID
        Ref_Item_CD = dto.Ref_Item_CD
        Ref_Custom_ID = dto.Ref_Custom_ID
        Image_Url_TX = dto.Image_Url_TX
        Tax_YN = dto.Tax_YN
        Fract_YN = dto.Fract_YN
        Prompt_For_Price_YN = dto.Prompt_For_Price_YN
        POS_Discountable_YN = dto.POS_Discountable_YN
        Variable_Weight_YN = dto.Variable_Weight_YN
        Food_Stamps_YN = dto.Food_Stamps_YN
        Rain_Check_YN = dto.Rain_Check_YN
        ' A dto date with the same ticks but a different Kind is not stored. The existing date and
        ' its Kind stay.
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Deposit_Item_ID = dto.Deposit_Item_ID
        Tax1_ID = dto.Tax1_ID
        Tax2_ID = dto.Tax2_ID
        Tax3_ID = dto.Tax3_ID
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
        ' Example: the stored value is 0.25 and the dto brings 0.30. It is stored and notified. A
        ' dto with 0.250 is ignored.
        Target_Margin_NR = dto.Target_Margin_NR
        Store_Ingredients_TX = dto.Store_Ingredients_TX
        Store_Name_TX = dto.Store_Name_TX
        No_Name_Overwrite_YN = dto.No_Name_Overwrite_YN
        No_Ingredients_Overwrite_YN = dto.No_Ingredients_Overwrite_YN
        Label_Format_TX = dto.Label_Format_TX
        Update_Base_Case_Costs_YN = dto.Update_Base_Case_Costs_YN
        Auto_Update_Cost_YN = dto.Auto_Update_Cost_YN
        Force_Tare_YN = dto.Force_Tare_YN
        Web_Item_YN = dto.Web_Item_YN
        Ref_Web_Category_ID = dto.Ref_Web_Category_ID
        Prompt_For_Description_YN = dto.Prompt_For_Description_YN
        Serving_Size_Per_Container_TX = dto.Serving_Size_Per_Container_TX
        Serving_Size_Name_TX = dto.Serving_Size_Name_TX
        Label_Format2_TX = dto.Label_Format2_TX
        Web_Link_ID = dto.Web_Link_ID
        Serialize_YN = dto.Serialize_YN
        Master_Mfg_Template_ID = dto.Master_Mfg_Template_ID
        Tax4_ID = dto.Tax4_ID
        Tax5_ID = dto.Tax5_ID
        Tax6_ID = dto.Tax6_ID
        StoreLiveCloud_Item_ID = dto.StoreLiveCloud_Item_ID
        ' Loaded apart from StoreLiveCloud_Item_ID. A dto with an id and a Nothing date clears
        ' only the date.
        StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT
        Web_Inventory_Item_ID = dto.Web_Inventory_Item_ID
        Website_Title_TX = dto.Website_Title_TX
        Website_Handle_TX = dto.Website_Handle_TX
        Shipping_Weight_NR = dto.Shipping_Weight_NR
        Ref_Web_Template_ID = dto.Ref_Web_Template_ID
        Ship_Length_NR = dto.Ship_Length_NR
        Ship_Width_NR = dto.Ship_Width_NR
        Ship_Height_NR = dto.Ship_Height_NR
        SEO_Title_TX = dto.SEO_Title_TX
        SEO_Desc_TX = dto.SEO_Desc_TX
        Web_Desc_TX = dto.Web_Desc_TX
        Depreciation_Item_YN = dto.Depreciation_Item_YN
        Desc_Font_Size_NR = dto.Desc_Font_Size_NR
        Ingredient_Font_Size_NR = dto.Ingredient_Font_Size_NR
        Web_Variant_Item_ID = dto.Web_Variant_Item_ID
        Force_Shelf_Life_YN = dto.Force_Shelf_Life_YN
        Force_Product_Life_YN = dto.Force_Product_Life_YN
        Tax_Category_Code_ID = dto.Tax_Category_Code_ID
        DeleteFromScale_YN = dto.DeleteFromScale_YN
        Nutrition_Facts_ID = dto.Nutrition_Facts_ID
        Dont_Send_Nutrifacts_YN = dto.Dont_Send_Nutrifacts_YN
        Store_Catalog_ID = dto.Store_Catalog_ID
        ' Loaded like every other id. No comparison with Item_ID takes place.
        Parent_Item_ID = dto.Parent_Item_ID
        Show_Description_On_Invoice_YN = dto.Show_Description_On_Invoice_YN
        Web_Deactivate_YN = dto.Web_Deactivate_YN
        ' Last field loaded. A field added to the class belongs before EndDataLoad, in the same
        ' place as in GetDto and GetClone.
        EBMS_GUID = dto.EBMS_GUID


        ' EndDataLoad comes before AcceptChanges so the load is closed before the loaded values
        ' become the originals.
        EndDataLoad()
        ' When Accept is False, the Original properties keep their earlier values. The values just
        ' loaded then stand as edits against those originals.
        If Accept Then
            ' AcceptChanges copies every current field into the Original set and then calls the
            ' base, so the accept covers the values just loaded.
            AcceptChanges()
        End If

        ' Child data is loaded last, after this item's own fields and original values are settled.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new transfer object from the current property values on every call. Changes made to
    ''' the returned object do not flow back into this item.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoItem

        ' The newly built dto replaces any dto kept from LoadDataFromDto.
        m_Dto = New PosCommon.dtoItem()
        ' The DtoGUID goes out unchanged, so a dto that was loaded, edited and sent back carries
        ' the id it arrived with.
        m_Dto.DtoGUID = Me.DtoGUID
        ' Read through the base IsDeleted property, the same one that LoadDataFromDto writes.
        m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted item is flagged only as inserted, even when it also has changes. HasChanges
        ' is set only on items that are not inserted.
        If Me.IsInserted Then
            ' Example: a new item with edits gets IsInserted True, and its dto HasChanges is left
            ' unassigned.
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            ' Reached only when the item is not inserted. An item with neither inserted state nor
            ' changes leaves both dto flags unassigned.
            m_Dto.HasChanges = True
        End If
        ' Values are read through the properties, so a field left at Nothing goes out as Nothing.
        m_Dto.Item_ID = Me.Item_ID
        ' Whichever empty form is stored, Nothing or "", goes into the dto as it is.
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Desc_TX = Me.Desc_TX
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        m_Dto.Style_TX = Me.Style_TX
        m_Dto.Size_TX = Me.Size_TX
        m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
        m_Dto.Color_ID = Me.Color_ID
        m_Dto.Mfg_ID = Me.Mfg_ID
        m_Dto.Ref_Item_CD = Me.Ref_Item_CD
        m_Dto.Ref_Custom_ID = Me.Ref_Custom_ID
        m_Dto.Image_Url_TX = Me.Image_Url_TX
        m_Dto.Tax_YN = Me.Tax_YN
        m_Dto.Fract_YN = Me.Fract_YN
        m_Dto.Prompt_For_Price_YN = Me.Prompt_For_Price_YN
        m_Dto.POS_Discountable_YN = Me.POS_Discountable_YN
        m_Dto.Variable_Weight_YN = Me.Variable_Weight_YN
        m_Dto.Food_Stamps_YN = Me.Food_Stamps_YN
        m_Dto.Rain_Check_YN = Me.Rain_Check_YN
        ' The DateTime is copied with its Kind.
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Deposit_Item_ID = Me.Deposit_Item_ID
        m_Dto.Tax1_ID = Me.Tax1_ID
        m_Dto.Tax2_ID = Me.Tax2_ID
        m_Dto.Tax3_ID = Me.Tax3_ID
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
        m_Dto.Product_Life_TX = Me.Product_Life_TX
        m_Dto.Dept_Num_ID = Me.Dept_Num_ID
        ' The margin is copied in its stored scale. 0.25 goes out as 0.25 even if 0.250 was
        ' assigned later and ignored.
        m_Dto.Target_Margin_NR = Me.Target_Margin_NR
        m_Dto.Store_Ingredients_TX = Me.Store_Ingredients_TX
        m_Dto.Store_Name_TX = Me.Store_Name_TX
        m_Dto.No_Name_Overwrite_YN = Me.No_Name_Overwrite_YN
        m_Dto.No_Ingredients_Overwrite_YN = Me.No_Ingredients_Overwrite_YN
        m_Dto.Label_Format_TX = Me.Label_Format_TX
        m_Dto.Update_Base_Case_Costs_YN = Me.Update_Base_Case_Costs_YN
        m_Dto.Auto_Update_Cost_YN = Me.Auto_Update_Cost_YN
        m_Dto.Force_Tare_YN = Me.Force_Tare_YN
        m_Dto.Web_Item_YN = Me.Web_Item_YN
        m_Dto.Ref_Web_Category_ID = Me.Ref_Web_Category_ID
        m_Dto.Prompt_For_Description_YN = Me.Prompt_For_Description_YN
        m_Dto.Serving_Size_Per_Container_TX = Me.Serving_Size_Per_Container_TX
        m_Dto.Serving_Size_Name_TX = Me.Serving_Size_Name_TX
        m_Dto.Label_Format2_TX = Me.Label_Format2_TX
        m_Dto.Web_Link_ID = Me.Web_Link_ID
        m_Dto.Serialize_YN = Me.Serialize_YN
        m_Dto.Master_Mfg_Template_ID = Me.Master_Mfg_Template_ID
        m_Dto.Tax4_ID = Me.Tax4_ID
        m_Dto.Tax5_ID = Me.Tax5_ID
        m_Dto.Tax6_ID = Me.Tax6_ID
        m_Dto.StoreLiveCloud_Item_ID = Me.StoreLiveCloud_Item_ID
        m_Dto.StoreLiveCloud_LastLocalUpdate_DT = Me.StoreLiveCloud_LastLocalUpdate_DT
        m_Dto.Web_Inventory_Item_ID = Me.Web_Inventory_Item_ID
        m_Dto.Website_Title_TX = Me.Website_Title_TX
        m_Dto.Website_Handle_TX = Me.Website_Handle_TX
        m_Dto.Shipping_Weight_NR = Me.Shipping_Weight_NR
        m_Dto.Ref_Web_Template_ID = Me.Ref_Web_Template_ID
        m_Dto.Ship_Length_NR = Me.Ship_Length_NR
        m_Dto.Ship_Width_NR = Me.Ship_Width_NR
        m_Dto.Ship_Height_NR = Me.Ship_Height_NR
        m_Dto.SEO_Title_TX = Me.SEO_Title_TX
        m_Dto.SEO_Desc_TX = Me.SEO_Desc_TX
        m_Dto.Web_Desc_TX = Me.Web_Desc_TX
        m_Dto.Depreciation_Item_YN = Me.Depreciation_Item_YN
        m_Dto.Desc_Font_Size_NR = Me.Desc_Font_Size_NR
        m_Dto.Ingredient_Font_Size_NR = Me.Ingredient_Font_Size_NR
        m_Dto.Web_Variant_Item_ID = Me.Web_Variant_Item_ID
        m_Dto.Force_Shelf_Life_YN = Me.Force_Shelf_Life_YN
        m_Dto.Force_Product_Life_YN = Me.Force_Product_Life_YN
        m_Dto.Tax_Category_Code_ID = Me.Tax_Category_Code_ID
        m_Dto.DeleteFromScale_YN = Me.DeleteFromScale_YN
        m_Dto.Nutrition_Facts_ID = Me.Nutrition_Facts_ID
        m_Dto.Dont_Send_Nutrifacts_YN = Me.Dont_Send_Nutrifacts_YN
        m_Dto.Store_Catalog_ID = Me.Store_Catalog_ID
        m_Dto.Parent_Item_ID = Me.Parent_Item_ID
        m_Dto.Show_Description_On_Invoice_YN = Me.Show_Description_On_Invoice_YN
        m_Dto.Web_Deactivate_YN = Me.Web_Deactivate_YN
        ' Last field copied. Child dtos are gathered after this, so they see a dto that is
        ' complete for this item.
        m_Dto.EBMS_GUID = Me.EBMS_GUID

        ' Child dtos are collected after all of this item's own fields are in the dto.
        GetChildDtos()

        ' The returned object is the same one that is now kept in m_Dto.
        Return m_Dto

    End Function

    ''' <summary>
    ''' Returns a new item holding the same field values, built through the default constructor and
    ''' then the property setters. The clone shares Item_ID, and so its PkId, with this item. It
    ''' gets its own DtoGUID. The deleted flag, the parent list, the original values and the edit
    ''' snapshot are not copied. The clone's Original properties stay unset until AcceptChanges is
    ''' called on it.
    ''' </summary>
    Public Function GetClone() As Item

        ' The initializer runs after New, and New has already called LoadNew. Each value then
        ' passes through the setter's null and empty rules. A source value of "" does not replace
        ' a Nothing in the new item, and a source value of Nothing does not replace a "" in it.
        Return New Item() With {
            .DtoGUID = Guid.NewGuid(),
            .Item_ID = Item_ID,
            .Name_TX = Name_TX,
            .Desc_TX = Desc_TX,
            .Category_ID = Category_ID,
            .Sub_Category_ID = Sub_Category_ID,
            .Style_TX = Style_TX,
            .Size_TX = Size_TX,
            .Ref_Unit_CD = Ref_Unit_CD,
            .Color_ID = Color_ID,
            .Mfg_ID = Mfg_ID,
            .Ref_Item_CD = Ref_Item_CD,
            .Ref_Custom_ID = Ref_Custom_ID,
            .Image_Url_TX = Image_Url_TX,
            .Tax_YN = Tax_YN,
            .Fract_YN = Fract_YN,
            .Prompt_For_Price_YN = Prompt_For_Price_YN,
            .POS_Discountable_YN = POS_Discountable_YN,
            .Variable_Weight_YN = Variable_Weight_YN,
            .Food_Stamps_YN = Food_Stamps_YN,
            .Rain_Check_YN = Rain_Check_YN,
            .Creat_DT = Creat_DT,
            .Creat_BY = Creat_BY,
            .Mod_DT = Mod_DT,
            .Mod_BY = Mod_BY,
            .Activ_YN = Activ_YN,
            .Deposit_Item_ID = Deposit_Item_ID,
            .Tax1_ID = Tax1_ID,
            .Tax2_ID = Tax2_ID,
            .Tax3_ID = Tax3_ID,
            .Discontinued_YN = Discontinued_YN,
            .TransmitToScale_YN = TransmitToScale_YN,
            .CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN,
            .SendSpecialPrices_YN = SendSpecialPrices_YN,
            .PLU_TX = PLU_TX,
            .Override_Desc_YN = Override_Desc_YN,
            .Scale_Desc_TX = Scale_Desc_TX,
            .Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR,
            .Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR,
            .Ingredients_TX = Ingredients_TX,
            .Ingredients_ID = Ingredients_ID,
            .Shelf_Life_TX = Shelf_Life_TX,
            .Product_Life_TX = Product_Life_TX,
            .Dept_Num_ID = Dept_Num_ID,
            .Target_Margin_NR = Target_Margin_NR,
            .Store_Ingredients_TX = Store_Ingredients_TX,
            .Store_Name_TX = Store_Name_TX,
            .No_Name_Overwrite_YN = No_Name_Overwrite_YN,
            .No_Ingredients_Overwrite_YN = No_Ingredients_Overwrite_YN,
            .Label_Format_TX = Label_Format_TX,
            .Update_Base_Case_Costs_YN = Update_Base_Case_Costs_YN,
            .Auto_Update_Cost_YN = Auto_Update_Cost_YN,
            .Force_Tare_YN = Force_Tare_YN,
            .Web_Item_YN = Web_Item_YN,
            .Ref_Web_Category_ID = Ref_Web_Category_ID,
            .Prompt_For_Description_YN = Prompt_For_Description_YN,
            .Serving_Size_Per_Container_TX = Serving_Size_Per_Container_TX,
            .Serving_Size_Name_TX = Serving_Size_Name_TX,
            .Label_Format2_TX = Label_Format2_TX,
            .Web_Link_ID = Web_Link_ID,
            .Serialize_YN = Serialize_YN,
            .Master_Mfg_Template_ID = Master_Mfg_Template_ID,
            .Tax4_ID = Tax4_ID,
            .Tax5_ID = Tax5_ID,
            .Tax6_ID = Tax6_ID,
            .StoreLiveCloud_Item_ID = StoreLiveCloud_Item_ID,
            .StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT,
            .Web_Inventory_Item_ID = Web_Inventory_Item_ID,
            .Website_Title_TX = Website_Title_TX,
            .Website_Handle_TX = Website_Handle_TX,
            .Shipping_Weight_NR = Shipping_Weight_NR,
            .Ref_Web_Template_ID = Ref_Web_Template_ID,
            .Ship_Length_NR = Ship_Length_NR,
            .Ship_Width_NR = Ship_Width_NR,
            .Ship_Height_NR = Ship_Height_NR,
            .SEO_Title_TX = SEO_Title_TX,
            .SEO_Desc_TX = SEO_Desc_TX,
            .Web_Desc_TX = Web_Desc_TX,
            .Depreciation_Item_YN = Depreciation_Item_YN,
            .Desc_Font_Size_NR = Desc_Font_Size_NR,
            .Ingredient_Font_Size_NR = Ingredient_Font_Size_NR,
            .Web_Variant_Item_ID = Web_Variant_Item_ID,
            .Force_Shelf_Life_YN = Force_Shelf_Life_YN,
            .Force_Product_Life_YN = Force_Product_Life_YN,
            .Tax_Category_Code_ID = Tax_Category_Code_ID,
            .DeleteFromScale_YN = DeleteFromScale_YN,
            .Nutrition_Facts_ID = Nutrition_Facts_ID,
            .Dont_Send_Nutrifacts_YN = Dont_Send_Nutrifacts_YN,
            .Store_Catalog_ID = Store_Catalog_ID,
            .Parent_Item_ID = Parent_Item_ID,
            .Show_Description_On_Invoice_YN = Show_Description_On_Invoice_YN,
            .Web_Deactivate_YN = Web_Deactivate_YN,
            .EBMS_GUID = EBMS_GUID _
        }

    End Function

#End Region 'Methods

End Class
