#Region " Imports "  
Imports GalriVik 
#End Region 

''' <summary>
''' Business object for one catalogue item. Each data field lives three times: the current value, an
''' m_Old copy taken by BeginEdit for CancelEdit, and an m_Org copy taken by AcceptChanges for the
''' Original* properties. A new field has to be added to all three sets and to the field
''' constructor, AcceptChanges, BeginEdit, CancelEdit, its property, its Original* property,
''' LoadDataFromDto, GetDto and GetClone. Any list it is left out of simply skips it, with no error
''' at compile or run time.
''' </summary>
Public Class TabletItem
   Inherits BaseBizDataObject 


#Region " Business Properties and Methods "  
   ''' <summary>
   ''' Links this item to the transfer object it came from or is sent as. LoadDataFromDto and GetDto
   ''' copy it in both directions; GetClone and the field constructor do not.
   ''' </summary>
   Private m_DtoGUID As Guid 
   ''' <summary>
   ''' Holds the last dto loaded or built. GetDto replaces it with a fresh object on every call.
   ''' </summary>
   Private m_Dto As PosCommon.dtoTabletItem 
   ''' <summary>
   ''' Current values. The property setters write these and raise change notices. The field
   ''' constructor and CancelEdit write them directly and raise none.
   ''' </summary>
   Private m_Item_ID As Nullable(Of Decimal)
   ''' <summary>
   ''' Every String field here can end up holding Nothing or "", depending on how it was written.
   ''' Both constructors leave it Nothing unless the field constructor passes text. Once "" or
   ''' Nothing is stored, assigning the other one through the setter changes nothing. Code that
   ''' tests this field for absence therefore has to accept both forms, for example with
   ''' String.IsNullOrEmpty, and not compare against Nothing alone.
   ''' </summary>
   Private m_Name_TX As String
   Private m_Desc_TX As String
   ''' <summary>
   ''' Stored as Nullable(Of Decimal), so a missing department is the empty Nullable, not zero.
   ''' Reading it through Dept_ID is safe in both states. Only code inside the class that reads
   ''' .Value directly has to test HasValue first, as the getter does.
   ''' </summary>
   Private m_Dept_ID As Nullable(Of Decimal)
   Private m_Category_ID As Nullable(Of Decimal)
   Private m_Sub_Category_ID As Nullable(Of Decimal)
   Private m_Style_TX As String
   Private m_Size_TX As String
   ''' <summary>
   ''' Any Decimal is accepted, fractions and negatives included, with no rounding and no lookup
   ''' against a list of valid entries. A value such as 2.5 is stored, copied into the Old and Org
   ''' sets, and sent in the dto exactly as given.
   ''' </summary>
   Private m_Ref_Unit_CD As Nullable(Of Decimal)
   Private m_Color_ID As Nullable(Of Decimal)
   Private m_Mfg_ID As Nullable(Of Decimal)
   Private m_Vendor_Name_TX As String
   ''' <summary>
   ''' Held as String, unlike the Nullable Decimal fields around it, so the setter compares it as
   ''' text. "07" and "7" are different values, and switching between them raises a notice even
   ''' though they would be equal as numbers.
   ''' </summary>
   Private m_Ref_Item_CD As String
   ''' <summary>
   ''' Any string is kept, whatever its form. A relative path, a full address and plain text are all
   ''' stored as given, and nothing in the class tries to reach or load what it names.
   ''' </summary>
   Private m_Image_Url_TX As String
   ''' <summary>
   ''' The _YN fields are plain strings and their content is never checked. Any non-empty text, in
   ''' any case, is stored as given, and "y" and "Y" count as different values.
   ''' </summary>
   Private m_Tax_YN As String
   Private m_Fract_YN As String
   Private m_Prompt_For_Price_YN As String
   Private m_POS_Discountable_YN As String
   Private m_Variable_Weight_YN As String
   Private m_Food_Stamps_YN As String
   Private m_Rain_Check_YN As String
   ''' <summary>
   ''' Free text, written only by the field constructor, its setter, CancelEdit and loads. No code
   ''' in this class fills it when an item is created, so a new item built with the parameterless
   ''' constructor holds Nothing here until something assigns it.
   ''' </summary>
   Private m_Creat_BY As String
   ''' <summary>
   ''' Nullable Date, so an unknown creation time is the empty Nullable. When set, the stored
   ''' DateTime keeps both its ticks and its Kind, and the getter hands both back unchanged because
   ''' it rebuilds the Nullable from the same DateTime.
   ''' </summary>
   Private m_Creat_DT As Nullable(Of Date)
   Private m_Mod_BY As String
   Private m_Mod_DT As Nullable(Of Date)
   Private m_Activ_YN As String
   Private m_UPC_TX As String
   Private m_Color As String
   ''' <summary>
   ''' Free text with no check against a list of allowed types. The setter's ordinal compare means
   ''' "kit" and "Kit" are stored and announced as different values.
   ''' </summary>
   Private m_ItemType As String
   Private m_Dept As String
   Private m_Category As String
   Private m_Sub_Category As String
   ''' <summary>
   ''' Prices, costs, quantities and tare weights are Decimal with no range check. A negative or
   ''' zero value is stored and announced like any other.
   ''' </summary>
   Private m_Reg_Price_NR As Nullable(Of Decimal)
   Private m_Amnt_NR As Nullable(Of Decimal)
   ''' <summary>
   ''' The price dates are Nullable Dates with no link to the price fields beside them. Setting
   ''' Reg_Price_NR does not stamp this date, and clearing this date clears no price.
   ''' </summary>
   Private m_PriceChange_DT As Nullable(Of Date)
   Private m_PriceEnd_DT As Nullable(Of Date)
   Private m_Mix_Name_TX As String
   ''' <summary>
   ''' Kept as String, so leading zeros and any non-digit characters survive exactly as given.
   ''' Nothing parses, pads or checks the length of it anywhere in the class.
   ''' </summary>
   Private m_UPC As String
   Private m_PLU As String
   Private m_AutoSku As String
   ''' <summary>
   ''' Nullable Decimal kept apart from m_Custom. A load or a setter call that changes one leaves
   ''' the other as it was, so after a partial update the two can hold values that were never set
   ''' together.
   ''' </summary>
   Private m_Ref_Custom_ID As Nullable(Of Decimal)
   Private m_Custom As String
   Private m_Unit_Name_TX As String
   Private m_Mfg_Type_Name_TX As String
   Private m_Mfg_Type_CD As Nullable(Of Decimal)
   ''' <summary>
   ''' Nothing here checks this ID against m_Item_ID, so an item can name itself as its own deposit
   ''' item and the value is stored like any other.
   ''' </summary>
   Private m_Deposit_Item_ID As Nullable(Of Decimal)
   Private m_Tax1_ID As Nullable(Of Decimal)
   Private m_Tax2_ID As Nullable(Of Decimal)
   Private m_Tax3_ID As Nullable(Of Decimal)
   Private m_Deposit_Item_Name_TX As String
   ''' <summary>
   ''' Decimal, not an integer type, so a fractional count such as 2.5 is stored as given. No
   ''' rounding to whole units takes place anywhere in the class.
   ''' </summary>
   Private m_Inventory_Qty_NR As Nullable(Of Decimal)
   Private m_Average_Margin_Cost_NR As Nullable(Of Decimal)
   Private m_Catalog_Margin_Cost_NR As Nullable(Of Decimal)
   Private m_Discontinued_YN As String
   Private m_TransmitToScale_YN As String
   Private m_CalculateQtyFromPrice_YN As String
   Private m_SendSpecialPrices_YN As String
   ''' <summary>
   ''' String, so a code written as 0042 keeps its leading zeros. The setter compares ordinally, so
   ''' 0042 and 42 are different values and replacing one with the other raises a notice.
   ''' </summary>
   Private m_PLU_TX As String
   Private m_Override_Desc_YN As String
   Private m_Scale_Desc_TX As String
   ''' <summary>
   ''' A tare of 0 is a value, distinct from Nothing. Assigning 0 to a field that holds Nothing
   ''' stores 0 and raises a notice, and GetDto then sends 0 rather than an empty value.
   ''' </summary>
   Private m_Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
   Private m_Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
   Private m_Ingredients_TX As String
   Private m_Ingredients_ID As Nullable(Of Decimal)
   Private m_Shelf_Life_TX As String
   Private m_Product_Life_TX As String
   Private m_Dept_Num_ID As Nullable(Of Decimal)
   ''' <summary>
   ''' Decimal with no bound on either side, so a target margin of 150 or of -20 is stored just as
   ''' 0.35 would be. Nothing in the class fixes whether the number is a fraction or a percentage.
   ''' </summary>
   Private m_Target_Margin_NR As Nullable(Of Decimal)
   Private m_Store_Ingredients_TX As String
   Private m_Store_Name_TX As String
   ''' <summary>
   ''' Read by nothing in this class except the copy methods. Its value never changes what the
   ''' Name_TX setter, the loader or the field constructor do with the name.
   ''' </summary>
   Private m_No_Name_Overwrite_YN As String
   Private m_No_Ingredients_Overwrite_YN As String
   Private m_Label_Format_TX As String
   ''' <summary>
   ''' Like the other flag fields it has no default. Both constructors leave it Nothing unless the
   ''' field constructor passes text, so code that reads it must decide for itself how to treat
   ''' Nothing.
   ''' </summary>
   Private m_Force_Tare_YN As String
   Private m_Product_Group_TX As String
   Private m_Update_Base_Case_Costs_YN As String
   Private m_Auto_Update_Cost_YN As String
   Private m_Web_Item_YN As String
   ''' <summary>
   ''' Nullable Decimal that can hold a value, or Nothing, whatever m_Web_Item_YN contains. No
   ''' method here clears one when the other changes.
   ''' </summary>
   Private m_Ref_Web_Category_ID As Nullable(Of Decimal)
   ''' <summary>
   ''' Last of the current-value fields. The Old and Org sets, the field constructor's parameters,
   ''' AcceptChanges, BeginEdit, CancelEdit, the loader, GetDto and GetClone all walk the fields in
   ''' this same order, so a missing line is easy to find by comparing the lists side by side.
   ''' </summary>
   Private m_Prompt_For_Description_YN As String

   ' Type-Safe Parent Property
   Friend m_ParentList As TabletItemCollection
   ''' <summary>
   ''' Set by the owning collection. CancelEdit uses it to take a new, cancelled item out of that
   ''' list. Setting it here only stores the reference and does not add the item to any list.
   ''' </summary>
   Public Property ParentList() As TabletItemCollection
      Get
         ' Returns whatever was stored last, either by this property's setter or by a direct write
         ' to the Friend field m_ParentList, which code elsewhere in the same assembly can make
         ' without passing through here.
         Return m_ParentList
      End Get
      Set(ByVal Value As TabletItemCollection)
         ' Accepts any collection, or Nothing, without checking that the item is a member of it.
         ' Assigning Nothing means a later CancelEdit on a new item leaves every list alone,
         ' because the removal step needs a reference that is not Nothing.
         m_ParentList = Value
      End Set
   End Property 


   ''' <summary>
   ''' Snapshot written only by BeginEdit and read only by CancelEdit. Between edits it keeps the
   ''' values from the last BeginEdit, not the current ones, so reading it outside an edit gives
   ''' stale data.
   ''' </summary>
   Private m_OldItem_ID As Nullable(Of Decimal)
   ''' <summary>
   ''' Nullable values are copied on assignment, so this snapshot keeps the key from BeginEdit even
   ''' after Item_ID is changed during the edit. No later write to m_Item_ID reaches it.
   ''' </summary>
   Private m_OldName_TX As String
   Private m_OldDesc_TX As String
   Private m_OldDept_ID As Nullable(Of Decimal)
   Private m_OldCategory_ID As Nullable(Of Decimal)
   Private m_OldSub_Category_ID As Nullable(Of Decimal)
   Private m_OldStyle_TX As String
   Private m_OldSize_TX As String
   Private m_OldRef_Unit_CD As Nullable(Of Decimal)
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
   ''' <summary>
   ''' Holds the creation date as it stood at BeginEdit, Kind included. CancelEdit writes it back
   ''' directly, so a Kind change made during the edit is undone too, even though the setter would
   ''' have ignored a Kind-only change.
   ''' </summary>
   Private m_OldCreat_DT As Nullable(Of Date)
   Private m_OldMod_BY As String
   Private m_OldMod_DT As Nullable(Of Date)
   Private m_OldActiv_YN As String
   Private m_OldUPC_TX As String
   Private m_OldColor As String
   Private m_OldItemType As String
   Private m_OldDept As String
   Private m_OldCategory As String
   Private m_OldSub_Category As String
   ''' <summary>
   ''' Holds the price exactly as stored at BeginEdit, scale included. CancelEdit therefore puts
   ''' back 4.90 rather than 4.9 when 4.90 was the stored form.
   ''' </summary>
   Private m_OldReg_Price_NR As Nullable(Of Decimal)
   Private m_OldAmnt_NR As Nullable(Of Decimal)
   Private m_OldPriceChange_DT As Nullable(Of Date)
   Private m_OldPriceEnd_DT As Nullable(Of Date)
   Private m_OldMix_Name_TX As String
   Private m_OldUPC As String
   Private m_OldPLU As String
   Private m_OldAutoSku As String
   Private m_OldRef_Custom_ID As Nullable(Of Decimal)
   Private m_OldCustom As String
   Private m_OldUnit_Name_TX As String
   Private m_OldMfg_Type_Name_TX As String
   Private m_OldMfg_Type_CD As Nullable(Of Decimal)
   Private m_OldDeposit_Item_ID As Nullable(Of Decimal)
   Private m_OldTax1_ID As Nullable(Of Decimal)
   Private m_OldTax2_ID As Nullable(Of Decimal)
   Private m_OldTax3_ID As Nullable(Of Decimal)
   Private m_OldDeposit_Item_Name_TX As String
   ''' <summary>
   ''' Restored by CancelEdit without a range check, so whatever quantity was held at BeginEdit,
   ''' negative or fractional, comes back unchanged.
   ''' </summary>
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
   Private m_OldForce_Tare_YN As String
   Private m_OldProduct_Group_TX As String
   Private m_OldUpdate_Base_Case_Costs_YN As String
   Private m_OldAuto_Update_Cost_YN As String
   Private m_OldWeb_Item_YN As String
   Private m_OldRef_Web_Category_ID As Nullable(Of Decimal)
   ''' <summary>
   ''' Last of the snapshot fields. A field added to CancelEdit but not to BeginEdit would be
   ''' restored from a snapshot that was never written, so every cancel would set that current value
   ''' to Nothing instead of leaving it alone.
   ''' </summary>
   Private m_OldPrompt_For_Description_YN As String

   ''' <summary>
   ''' Baseline written only by AcceptChanges and read through the Original* properties. Until the
   ''' first AcceptChanges every one of these is Nothing, whatever the current values hold.
   ''' </summary>
   Private m_OrgItem_ID As Nullable(Of Decimal)
   ''' <summary>
   ''' Written by AcceptChanges and by no setter. OriginalItem_ID therefore keeps the key from the
   ''' last accept while Item_ID is being edited, and comparing the two shows whether the key itself
   ''' changed.
   ''' </summary>
   Private m_OrgName_TX As String
   Private m_OrgDesc_TX As String
   Private m_OrgDept_ID As Nullable(Of Decimal)
   Private m_OrgCategory_ID As Nullable(Of Decimal)
   Private m_OrgSub_Category_ID As Nullable(Of Decimal)
   Private m_OrgStyle_TX As String
   Private m_OrgSize_TX As String
   Private m_OrgRef_Unit_CD As Nullable(Of Decimal)
   Private m_OrgColor_ID As Nullable(Of Decimal)
   Private m_OrgMfg_ID As Nullable(Of Decimal)
   Private m_OrgVendor_Name_TX As String
   Private m_OrgRef_Item_CD As String
   Private m_OrgImage_Url_TX As String
   ''' <summary>
   ''' Holds the flag text as accepted, case and all. A baseline of "y" and a current "Y" count as
   ''' different under String.Equals, which is the compare the setters use.
   ''' </summary>
   Private m_OrgTax_YN As String
   Private m_OrgFract_YN As String
   Private m_OrgPrompt_For_Price_YN As String
   Private m_OrgPOS_Discountable_YN As String
   Private m_OrgVariable_Weight_YN As String
   Private m_OrgFood_Stamps_YN As String
   Private m_OrgRain_Check_YN As String
   Private m_OrgCreat_BY As String
   Private m_OrgCreat_DT As Nullable(Of Date)
   Private m_OrgMod_BY As String
   Private m_OrgMod_DT As Nullable(Of Date)
   Private m_OrgActiv_YN As String
   Private m_OrgUPC_TX As String
   Private m_OrgColor As String
   Private m_OrgItemType As String
   Private m_OrgDept As String
   Private m_OrgCategory As String
   Private m_OrgSub_Category As String
   ''' <summary>
   ''' Holds the price from the last accept, with its scale. If 5.0 was stored at accept and 5.00
   ''' was assigned later, the setter ignored that assignment, so this field and m_Reg_Price_NR both
   ''' still hold 5.0.
   ''' </summary>
   Private m_OrgReg_Price_NR As Nullable(Of Decimal)
   Private m_OrgAmnt_NR As Nullable(Of Decimal)
   Private m_OrgPriceChange_DT As Nullable(Of Date)
   Private m_OrgPriceEnd_DT As Nullable(Of Date)
   Private m_OrgMix_Name_TX As String
   Private m_OrgUPC As String
   Private m_OrgPLU As String
   Private m_OrgAutoSku As String
   Private m_OrgRef_Custom_ID As Nullable(Of Decimal)
   Private m_OrgCustom As String
   Private m_OrgUnit_Name_TX As String
   Private m_OrgMfg_Type_Name_TX As String
   Private m_OrgMfg_Type_CD As Nullable(Of Decimal)
   Private m_OrgDeposit_Item_ID As Nullable(Of Decimal)
   Private m_OrgTax1_ID As Nullable(Of Decimal)
   Private m_OrgTax2_ID As Nullable(Of Decimal)
   Private m_OrgTax3_ID As Nullable(Of Decimal)
   Private m_OrgDeposit_Item_Name_TX As String
   ''' <summary>
   ''' Compared with m_Inventory_Qty_NR, this gives the movement since the last accept. For example,
   ''' 12 here and 9 in the current field means the current quantity is 3 lower than it was at that
   ''' accept, whether the change came from edits or from a load with Accept set to False.
   ''' </summary>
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
   Private m_OrgForce_Tare_YN As String
   Private m_OrgProduct_Group_TX As String
   Private m_OrgUpdate_Base_Case_Costs_YN As String
   Private m_OrgAuto_Update_Cost_YN As String
   Private m_OrgWeb_Item_YN As String
   Private m_OrgRef_Web_Category_ID As Nullable(Of Decimal)
   ''' <summary>
   ''' Last of the baseline fields. A field with no line in AcceptChanges would stay Nothing for the
   ''' life of the object, and its Original* property would always report Nothing.
   ''' </summary>
   Private m_OrgPrompt_For_Description_YN As String


   ''' <summary>
   ''' LoadNew comes from the base class. The field constructor below does not call it, so the two
   ''' constructors can leave an item in different starting states.
   ''' </summary>
   Public Sub New()
      ' No field has been set when this runs, because none of this class's field declarations
      ' carries an initial value, so LoadNew sees an item whose data fields are all Nothing.
      ' GetClone builds its copy through this constructor too, so LoadNew runs on the copy before
      ' the With block writes any values into it.
      Me.LoadNew() 
   End Sub 

    ''' <summary>
    ''' Assigns the fields directly. No change notice is raised, LoadNew is not called, and the Old
    ''' and Org sets stay Nothing until BeginEdit or AcceptChanges run. Original* therefore return
    ''' Nothing even though the current values are filled. DtoGUID and ParentList are left unset.
    ''' Arguments are positional and many neighbours share a type, so two swapped String or Decimal
    ''' arguments compile and land in the wrong fields. Named arguments avoid that.
    ''' </summary>
    Public Sub New( _
         ByVal nItem_ID As Nullable(Of Decimal), _
         ByVal nName_TX As String, _
         ByVal nDesc_TX As String, _
         ByVal nDept_ID As Nullable(Of Decimal), _
         ByVal nCategory_ID As Nullable(Of Decimal), _
         ByVal nSub_Category_ID As Nullable(Of Decimal), _
         ByVal nStyle_TX As String, _
         ByVal nSize_TX As String, _
         ByVal nRef_Unit_CD As Nullable(Of Decimal), _
         ByVal nColor_ID As Nullable(Of Decimal), _
         ByVal nMfg_ID As Nullable(Of Decimal), _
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
         ByVal nCreat_DT As Nullable(Of Date), _
         ByVal nMod_BY As String, _
         ByVal nMod_DT As Nullable(Of Date), _
         ByVal nActiv_YN As String, _
         ByVal nUPC_TX As String, _
         ByVal nColor As String, _
         ByVal nItemType As String, _
         ByVal nDept As String, _
         ByVal nCategory As String, _
         ByVal nSub_Category As String, _
         ByVal nReg_Price_NR As Nullable(Of Decimal), _
         ByVal nAmnt_NR As Nullable(Of Decimal), _
         ByVal nPriceChange_DT As Nullable(Of Date), _
         ByVal nPriceEnd_DT As Nullable(Of Date), _
         ByVal nMix_Name_TX As String, _
         ByVal nUPC As String, _
         ByVal nPLU As String, _
         ByVal nAutoSku As String, _
         ByVal nRef_Custom_ID As Nullable(Of Decimal), _
         ByVal nCustom As String, _
         ByVal nUnit_Name_TX As String, _
         ByVal nMfg_Type_Name_TX As String, _
         ByVal nMfg_Type_CD As Nullable(Of Decimal), _
         ByVal nDeposit_Item_ID As Nullable(Of Decimal), _
         ByVal nTax1_ID As Nullable(Of Decimal), _
         ByVal nTax2_ID As Nullable(Of Decimal), _
         ByVal nTax3_ID As Nullable(Of Decimal), _
         ByVal nDeposit_Item_Name_TX As String, _
         ByVal nInventory_Qty_NR As Nullable(Of Decimal), _
         ByVal nAverage_Margin_Cost_NR As Nullable(Of Decimal), _
         ByVal nCatalog_Margin_Cost_NR As Nullable(Of Decimal), _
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
         ByVal nForce_Tare_YN As String, _
         ByVal nProduct_Group_TX As String, _
         ByVal nUpdate_Base_Case_Costs_YN As String, _
         ByVal nAuto_Update_Cost_YN As String, _
         ByVal nWeb_Item_YN As String, _
         ByVal nRef_Web_Category_ID As Nullable(Of Decimal), _
         ByVal nPrompt_For_Description_YN As String _
    ) 
      ' Each argument goes straight into its field, so the setter rules do not apply here. Passing
      ' "" for nName_TX stores "", and a later Name_TX = Nothing then leaves that "" in place,
      ' because the setter sees both as empty.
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
      ' Flag arguments are stored exactly as passed. "N", "n" and "No" give three different stored
      ' values, none is rejected, and the setters later compare against whichever text was passed
      ' here.
      m_Tax_YN = nTax_YN
      m_Fract_YN = nFract_YN
      m_Prompt_For_Price_YN = nPrompt_For_Price_YN
      m_POS_Discountable_YN = nPOS_Discountable_YN
      m_Variable_Weight_YN = nVariable_Weight_YN
      m_Food_Stamps_YN = nFood_Stamps_YN
      m_Rain_Check_YN = nRain_Check_YN
      m_Creat_BY = nCreat_BY
      ' Date arguments keep their Kind. Nothing converts a local time to UTC or back, so items
      ' built from different sources can hold dates of mixed Kind side by side.
      m_Creat_DT = nCreat_DT
      m_Mod_BY = nMod_BY
      m_Mod_DT = nMod_DT
      m_Activ_YN = nActiv_YN
      m_UPC_TX = nUPC_TX
      ' Written independently of nColor_ID two lines above. The constructor does not check that
      ' the name and the ID belong together, so any pairing of the two arguments is stored.
      m_Color = nColor
      m_ItemType = nItemType
      m_Dept = nDept
      m_Category = nCategory
      m_Sub_Category = nSub_Category
      ' The price keeps the argument's scale. 5.00 passed here is held as 5.00, whereas assigning
      ' 5.00 through Reg_Price_NR over a stored 5.0 would leave 5.0 in place.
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
      ' Stored with no range check. A negative or fractional argument is held as given, and no
      ' notice announces it because no setter runs.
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
      ' Written next to the field's own ingredients text with no link between them. Passing text
      ' in only one of the two leaves the other Nothing.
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
   End Sub 


   ''' <summary>
   ''' Makes the current values the new baseline. The Org copies are written before
   ''' MyBase.AcceptChanges is called, so anything the base class does during that call already sees
   ''' Original* equal to the current values. Strings are shared, not duplicated, which is harmless
   ''' because String is immutable.
   ''' </summary>
   Public Overrides Sub AcceptChanges() 
      ' Trace: an item is loaded with Item_ID 7 and accepted, then given Item_ID 9, then accepted
      ' again. This line moves the baseline to 9, so OriginalItem_ID now reports 9 and the 7 is
      ' gone, since only one baseline is ever kept.
      m_OrgItem_ID = m_Item_ID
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
      ' Flags are copied as the exact text stored. A baseline of "y" against a later current "Y"
      ' compares as different under String.Equals, even though the two differ only in case.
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
      ' From here until the next price edit, OriginalReg_Price_NR and Reg_Price_NR return equal
      ' values, so a price-change check made right after an accept finds none.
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
      ' Quantities are copied with no rounding, so the baseline holds the same fractional or
      ' negative value the current field held at this moment.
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
      ' Nothing in this override writes the Old set or m_Editing, so an accept made during an open
      ' edit leaves the BeginEdit snapshot in place as far as this class is concerned. A
      ' CancelEdit after it can then put back the pre-edit values while the Original* properties
      ' keep the values just accepted.
      MyBase.AcceptChanges() 
   End Sub 


   ''' <summary>
   ''' BeginEdit can be called more than once for a single edit. Only the first call, made while
   ''' m_Editing is False, takes the snapshot. Later calls leave it alone, so CancelEdit returns to
   ''' the state before the first call, not the last one.
   ''' </summary>
   Public Overrides Sub BeginEdit() 
      ' Trace: Reg_Price_NR is 3.00, BeginEdit runs, the price is set to 4.00, BeginEdit runs
      ' again and the price is set to 5.00, then CancelEdit runs. The second BeginEdit finds
      ' m_Editing already True and skips this whole block, so the snapshot still holds 3.00 and
      ' the price goes back to 3.00, not to the 4.00 that was current at the second call.
      If Not m_Editing Then
         ' Copies go from field to field rather than through the getters, so no notice is raised
         ' and the snapshot holds exactly what is stored. A Decimal keeps its scale and a Date
         ' keeps its Kind.
         m_OldItem_ID = m_Item_ID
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
         ' Copies the flag text as stored, Nothing or "" included. CancelEdit can therefore bring
         ' back the exact empty form, which the setter alone could not switch between.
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
      End If 
      ' Set outside the If, so a repeated call still leaves the item in the editing state.
      m_Editing = True 
   End Sub 


   ''' <summary>
   ''' Restores the BeginEdit snapshot, but only while an edit is open. The values go straight into
   ''' the fields rather than through the properties, so this method raises no change notice for
   ''' them. Bound views are not told about the reverted values from here.
   ''' </summary>
   Public Overrides Sub CancelEdit() 
      ' When no edit is open, the Old set can still hold values from an edit that has since
      ' closed. This test is what stops a stray CancelEdit from rolling the item back to that
      ' older state.
      If m_Editing Then 
         ' Assignments go field to field, so the setters' equality and null-versus-empty rules are
         ' skipped here. A snapshot Nothing replaces a current "", a snapshot "" replaces a
         ' current Nothing, and 5.0 replaces 5.00.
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
         ' Trace: Tax_YN holds Nothing at BeginEdit, the setter changes it to "Y", then
         ' CancelEdit. This line writes Nothing back directly; the same step through the setter
         ' would also store Nothing, since "Y" is not empty.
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
         ' Trace: BeginEdit with Reg_Price_NR at 4.99, the setter then changes it to 5.49 and
         ' raises a notice, then CancelEdit. This line puts 4.99 back, while the last notice sent
         ' for Reg_Price_NR was the one for 5.49.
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
         ' The restored quantity overwrites whatever the edit left, including a value loaded in
         ' the meantime by LoadDataFromDto, because this line does not look at how the current
         ' value was reached.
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
         ' Last restore. CancelEdit does not touch the Org set, so the Original* properties report
         ' the same values before and after a cancel; only the current values move back.
         m_Prompt_For_Description_YN = m_OldPrompt_For_Description_YN
      End If 

      ' This check sits outside the m_Editing block, so it runs on every CancelEdit, whether or
      ' not an edit was open. A new item that has a ParentList is taken out of that list. A new
      ' item with no ParentList is removed from nothing and keeps its field values. Both operands
      ' of And are evaluated; neither can throw.
      If m_NewObject And Not m_ParentList Is Nothing Then
          ' Runs after the restore block, so when an edit was open the list is handed the item
          ' with its pre-edit values already back in place.
          m_ParentList.Remove(Me) ' Use the Remove method of the Collection Class
      End If 
      ' Cleared after the removal check. A second CancelEdit in a row therefore skips the restore,
      ' since m_Editing is False, but still reaches the removal check above.
      m_Editing = False 
   End Sub 


   ''' <summary>
   ''' Plain get and set with no change notice and no equality check, unlike the data properties.
   ''' </summary>
   Public Property DtoGUID As Guid
      Get 
         Return m_DtoGUID
      End Get
      Set(ByVal Value As Guid)
         ' Any Guid is accepted, repeats included. Nothing here checks it against other items, and
         ' GetDto sends back whatever was stored last.
         m_DtoGUID = Value
      End Set
   End Property 

   ''' <summary>
   ''' Also the key returned by PkId, so changing this value changes the key the object reports.
   ''' </summary>
   Public Property Item_ID As Nullable(Of Decimal) 
      Get 
         ' HasValue is tested first so that .Value in the other branch is read only when a value
         ' exists; .Value on an empty Nullable throws InvalidOperationException. Every
         ' current-value Nullable getter in the class uses this same guard.
         If Not m_Item_ID.HasValue Then 
            ' Nothing converts here to an empty Nullable(Of Decimal), so callers get HasValue
            ' False, not zero.
            Return Nothing 
         Else 
            ' Either branch returns a value equal to the field. Nullable is a value type, so a
            ' caller cannot change this item through the returned value.
            Return New Nullable(Of Decimal)(m_Item_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Nullable setter rule, shared by every Decimal and Date property here. A notice is
          ' raised for Nothing to a value, a value to Nothing, or one value to a different one.
          ' Nothing to Nothing and equal values are ignored, so assigning the same value twice
          ' raises at most one notice. Both sides of And are evaluated, which cannot throw here
          ' because HasValue is always safe to read.
          If Value.HasValue And Not m_Item_ID.HasValue Then
              ' Nothing to a value: a new item with no key that is assigned 12 takes this branch,
              ' stores 12 and raises one notice.
              m_Item_ID = Value
              ' The field is written before the notice, so a handler that reads Item_ID or PkId
              ' while handling it already sees the new key. Swapping the two lines would show
              ' handlers the old value. Every data-property setter in the class keeps this order.
              NotifyPropertyChanged("Item_ID")
          ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
              ' A value to Nothing: an item keyed 12 that is assigned Nothing lands here, and PkId
              ' reports Nothing from then on.
              m_Item_ID = Value
              ' The property name is passed as a string literal. Renaming the property without
              ' changing this text still compiles, and handlers that filter on the name would then
              ' never match it.
              NotifyPropertyChanged("Item_ID")
          ElseIf (Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID)) Then
              ' Reached only when both sides hold values and they differ. Writing Value rather
              ' than Value.Value keeps the field a Nullable, so the type never changes between
              ' branches.
              m_Item_ID = Value
              ' Trace: 12 to 13 reaches here and raises one notice. 12 to 12.0 does not, because
              ' the two compare equal, so the field keeps 12 with no decimal places.
              NotifyPropertyChanged("Item_ID")
          End If
      End Set
    End Property 
   Public Property Name_TX As String 
      Get 
         ' Returns the stored reference as it is, Nothing included. A String getter needs no
         ' branch because there is no .Value to guard.
         Return m_Name_TX
      End Get
      Set(ByVal Value As String)
          ' String setter rule, shared by every String property here. Nothing and the empty string
          ' count as the same value. Assigning "" to a field that holds Nothing, or Nothing to a
          ' field that holds "", changes nothing and raises no notice, so the field keeps
          ' whichever of the two it already had. A notice goes out only for empty to non-empty,
          ' non-empty to empty, or one non-empty text to a different one.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
              ' Empty to non-empty: a field holding either Nothing or "" that is assigned "Cola"
              ' takes this branch, stores "Cola" and raises a notice.
              m_Name_TX = Value
              NotifyPropertyChanged("Name_TX")
          ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
              ' Non-empty to empty: assigning "" stores "" and assigning Nothing stores Nothing,
              ' so which of the two the field holds afterwards depends on the caller. Both raise a
              ' notice.
              m_Name_TX = Value
              NotifyPropertyChanged("Name_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX)) Then
              ' This branch compares with String.Equals, which is ordinal and case-sensitive.
              ' Changing "Apple" to "apple", or adding a trailing space, stores the new text and
              ' raises a notice. The same rule holds for every String property in the class.
              m_Name_TX = Value
              NotifyPropertyChanged("Name_TX")
          End If
      End Set
    End Property 
   Public Property Desc_TX As String 
      Get 
         Return m_Desc_TX
      End Get
      Set(ByVal Value As String)
          ' A value made only of spaces, such as "  ", is not empty for String.IsNullOrEmpty. It
          ' takes this branch over a Nothing field, is stored untrimmed and raises a notice like
          ' any other text.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Desc_TX) Then
              m_Desc_TX = Value
              NotifyPropertyChanged("Desc_TX")
          ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(Value) Then
              m_Desc_TX = Value
              NotifyPropertyChanged("Desc_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) AndAlso Not Value.Equals(m_Desc_TX)) Then
              m_Desc_TX = Value
              NotifyPropertyChanged("Desc_TX")
          End If
      End Set
    End Property 
   Public Property Dept_ID As Nullable(Of Decimal) 
      Get 
         If Not m_Dept_ID.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Dept_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Dept_ID, Dept and Dept_Num_ID are three separate fields. Setting one leaves the others
          ' as they were.
          If Value.HasValue And Not m_Dept_ID.HasValue Then
              ' Trace: field Nothing, assign 0. Value.HasValue is True and the field has none, so
              ' this branch stores 0 and raises a notice; zero counts as a department value, not a
              ' missing one.
              m_Dept_ID = Value
              NotifyPropertyChanged("Dept_ID")
          ElseIf m_Dept_ID.HasValue And Not Value.HasValue Then
              ' Trace: Dept_ID 4, assign Nothing. The first test fails because Value is empty, and
              ' this branch clears the field and raises a notice. GetDto and the next
              ' AcceptChanges then carry Nothing for it.
              m_Dept_ID = Value
              NotifyPropertyChanged("Dept_ID")
          ElseIf (Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Equals(m_Dept_ID)) Then
              m_Dept_ID = Value
              NotifyPropertyChanged("Dept_ID")
          End If
      End Set
    End Property 
   Public Property Category_ID As Nullable(Of Decimal) 
      Get 
         If Not m_Category_ID.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Category_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Category_ID and Category are set independently; the text is not derived from the ID.
          If Value.HasValue And Not m_Category_ID.HasValue Then
              m_Category_ID = Value
              NotifyPropertyChanged("Category_ID")
          ElseIf m_Category_ID.HasValue And Not Value.HasValue Then
              m_Category_ID = Value
              NotifyPropertyChanged("Category_ID")
          ElseIf (Value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not Value.Equals(m_Category_ID)) Then
              m_Category_ID = Value
              NotifyPropertyChanged("Category_ID")
          End If
      End Set
    End Property 
   Public Property Sub_Category_ID As Nullable(Of Decimal) 
      Get 
         If Not m_Sub_Category_ID.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Sub_Category_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Sub_Category_ID and Sub_Category are set independently, and nothing checks the
          ' sub-category against Category_ID.
          If Value.HasValue And Not m_Sub_Category_ID.HasValue Then
              m_Sub_Category_ID = Value
              NotifyPropertyChanged("Sub_Category_ID")
          ElseIf m_Sub_Category_ID.HasValue And Not Value.HasValue Then
              m_Sub_Category_ID = Value
              NotifyPropertyChanged("Sub_Category_ID")
          ElseIf (Value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(m_Sub_Category_ID)) Then
              m_Sub_Category_ID = Value
              NotifyPropertyChanged("Sub_Category_ID")
          End If
      End Set
    End Property 
   Public Property Style_TX As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not Value.Equals(m_Style_TX)) Then
              m_Style_TX = Value
              NotifyPropertyChanged("Style_TX")
          End If
      End Set
    End Property 
   Public Property Size_TX As String 
      Get 
         Return m_Size_TX
      End Get
      Set(ByVal Value As String)
          ' Trace: field "M", assign "M" again. The first two tests fail because neither side is
          ' empty, and the third finds equal text, so no write and no notice happen.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
              m_Size_TX = Value
              NotifyPropertyChanged("Size_TX")
          ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
              m_Size_TX = Value
              NotifyPropertyChanged("Size_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX)) Then
              m_Size_TX = Value
              NotifyPropertyChanged("Size_TX")
          End If
      End Set
    End Property 
   Public Property Ref_Unit_CD As Nullable(Of Decimal) 
      Get 
         If Not m_Ref_Unit_CD.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Ref_Unit_CD.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Ref_Unit_CD and Unit_Name_TX are separate fields; neither is derived from the other.
          If Value.HasValue And Not m_Ref_Unit_CD.HasValue Then
              ' Trace: field 3, assign -3. The first test fails because the field has a value, the
              ' second because Value has one, and the third stores -3 and raises a notice. No sign
              ' check is made.
              m_Ref_Unit_CD = Value
              NotifyPropertyChanged("Ref_Unit_CD")
          ElseIf m_Ref_Unit_CD.HasValue And Not Value.HasValue Then
              m_Ref_Unit_CD = Value
              NotifyPropertyChanged("Ref_Unit_CD")
          ElseIf (Value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not Value.Equals(m_Ref_Unit_CD)) Then
              m_Ref_Unit_CD = Value
              NotifyPropertyChanged("Ref_Unit_CD")
          End If
      End Set
    End Property 
   Public Property Color_ID As Nullable(Of Decimal) 
      Get 
         If Not m_Color_ID.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Color_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Color_ID and Color are separate fields and can disagree.
          If Value.HasValue And Not m_Color_ID.HasValue Then
              ' A fractional value such as 1.5 is stored as given; the setter does not require a
              ' whole number for an ID.
              m_Color_ID = Value
              NotifyPropertyChanged("Color_ID")
          ElseIf m_Color_ID.HasValue And Not Value.HasValue Then
              m_Color_ID = Value
              NotifyPropertyChanged("Color_ID")
          ElseIf (Value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not Value.Equals(m_Color_ID)) Then
              m_Color_ID = Value
              NotifyPropertyChanged("Color_ID")
          End If
      End Set
    End Property 
   Public Property Mfg_ID As Nullable(Of Decimal) 
      Get 
         If Not m_Mfg_ID.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Mfg_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          If Value.HasValue And Not m_Mfg_ID.HasValue Then
              ' Trace: Nothing to Nothing. The first test fails because Value is empty, the second
              ' because the field is empty, and the third needs both to hold values, so nothing is
              ' written and no notice goes out.
              m_Mfg_ID = Value
              NotifyPropertyChanged("Mfg_ID")
          ElseIf m_Mfg_ID.HasValue And Not Value.HasValue Then
              m_Mfg_ID = Value
              NotifyPropertyChanged("Mfg_ID")
          ElseIf (Value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not Value.Equals(m_Mfg_ID)) Then
              m_Mfg_ID = Value
              NotifyPropertyChanged("Mfg_ID")
          End If
      End Set
    End Property 
   Public Property Vendor_Name_TX As String 
      Get 
         Return m_Vendor_Name_TX
      End Get
      Set(ByVal Value As String)
          ' Trace: "NORTH" to "North" reaches the third branch, because the ordinal compare is
          ' case-sensitive. A name changed only in case is still stored and announced.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
              m_Vendor_Name_TX = Value
              NotifyPropertyChanged("Vendor_Name_TX")
          ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
              m_Vendor_Name_TX = Value
              NotifyPropertyChanged("Vendor_Name_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not Value.Equals(m_Vendor_Name_TX)) Then
              m_Vendor_Name_TX = Value
              NotifyPropertyChanged("Vendor_Name_TX")
          End If
      End Set
    End Property 
   Public Property Ref_Item_CD As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not Value.Equals(m_Ref_Item_CD)) Then
              m_Ref_Item_CD = Value
              NotifyPropertyChanged("Ref_Item_CD")
          End If
      End Set
    End Property 
   Public Property Image_Url_TX As String 
      Get 
         Return m_Image_Url_TX
      End Get
      Set(ByVal Value As String)
          ' No format check on the text. A stored value is whatever string was assigned.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Image_Url_TX) Then
              m_Image_Url_TX = Value
              NotifyPropertyChanged("Image_Url_TX")
          ElseIf Not String.IsNullOrEmpty(m_Image_Url_TX) And String.IsNullOrEmpty(Value) Then
              m_Image_Url_TX = Value
              NotifyPropertyChanged("Image_Url_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Image_Url_TX) AndAlso Not Value.Equals(m_Image_Url_TX)) Then
              m_Image_Url_TX = Value
              NotifyPropertyChanged("Image_Url_TX")
          End If
      End Set
    End Property 
   Public Property Tax_YN As String 
      Get 
         Return m_Tax_YN
      End Get
      Set(ByVal Value As String)
          ' Stored apart from Tax1_ID to Tax3_ID; changing it does not clear or require any of
          ' them.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_YN) Then
              m_Tax_YN = Value
              NotifyPropertyChanged("Tax_YN")
          ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(Value) Then
              m_Tax_YN = Value
              NotifyPropertyChanged("Tax_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not Value.Equals(m_Tax_YN)) Then
              m_Tax_YN = Value
              NotifyPropertyChanged("Tax_YN")
          End If
      End Set
    End Property 
   Public Property Fract_YN As String 
      Get 
         Return m_Fract_YN
      End Get
      Set(ByVal Value As String)
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fract_YN) Then
              ' Trace: field Nothing, assign "N". The value is non-empty and the field empty, so
              ' "N" is stored with a notice. An explicit "N" and an unset Nothing are therefore
              ' different states, and GetDto sends them differently.
              m_Fract_YN = Value
              NotifyPropertyChanged("Fract_YN")
          ElseIf Not String.IsNullOrEmpty(m_Fract_YN) And String.IsNullOrEmpty(Value) Then
              m_Fract_YN = Value
              NotifyPropertyChanged("Fract_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Fract_YN) AndAlso Not Value.Equals(m_Fract_YN)) Then
              m_Fract_YN = Value
              NotifyPropertyChanged("Fract_YN")
          End If
      End Set
    End Property 
   Public Property Prompt_For_Price_YN As String 
      Get 
         Return m_Prompt_For_Price_YN
      End Get
      Set(ByVal Value As String)
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
              m_Prompt_For_Price_YN = Value
              NotifyPropertyChanged("Prompt_For_Price_YN")
          ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) And String.IsNullOrEmpty(Value) Then
              m_Prompt_For_Price_YN = Value
              NotifyPropertyChanged("Prompt_For_Price_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) AndAlso Not Value.Equals(m_Prompt_For_Price_YN)) Then
              m_Prompt_For_Price_YN = Value
              NotifyPropertyChanged("Prompt_For_Price_YN")
          End If
      End Set
    End Property 
   Public Property POS_Discountable_YN As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_POS_Discountable_YN) AndAlso Not Value.Equals(m_POS_Discountable_YN)) Then
              m_POS_Discountable_YN = Value
              NotifyPropertyChanged("POS_Discountable_YN")
          End If
      End Set
    End Property 
   Public Property Variable_Weight_YN As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Variable_Weight_YN) AndAlso Not Value.Equals(m_Variable_Weight_YN)) Then
              m_Variable_Weight_YN = Value
              NotifyPropertyChanged("Variable_Weight_YN")
          End If
      End Set
    End Property 
   Public Property Food_Stamps_YN As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso Not Value.Equals(m_Food_Stamps_YN)) Then
              m_Food_Stamps_YN = Value
              NotifyPropertyChanged("Food_Stamps_YN")
          End If
      End Set
    End Property 
   Public Property Rain_Check_YN As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Rain_Check_YN) AndAlso Not Value.Equals(m_Rain_Check_YN)) Then
              m_Rain_Check_YN = Value
              NotifyPropertyChanged("Rain_Check_YN")
          End If
      End Set
    End Property 
   Public Property Creat_BY As String 
      Get 
         Return m_Creat_BY
      End Get
      Set(ByVal Value As String)
          ' Can be overwritten like any other field after creation; nothing here keeps Creat_BY or
          ' Creat_DT fixed.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
              m_Creat_BY = Value
              NotifyPropertyChanged("Creat_BY")
          ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
              m_Creat_BY = Value
              NotifyPropertyChanged("Creat_BY")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY)) Then
              m_Creat_BY = Value
              NotifyPropertyChanged("Creat_BY")
          End If
      End Set
    End Property 
   Public Property Creat_DT As Nullable(Of Date) 
      Get 
         If Not m_Creat_DT.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Date)(m_Creat_DT.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Date))
          If Value.HasValue And Not m_Creat_DT.HasValue Then
              m_Creat_DT = Value
              NotifyPropertyChanged("Creat_DT")
          ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
              m_Creat_DT = Value
              NotifyPropertyChanged("Creat_DT")
          ElseIf (Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT)) Then
              ' DateTime equality compares ticks only. A new value with the same ticks but a
              ' different Kind, local against UTC, counts as unchanged, and the stored value keeps
              ' its old Kind.
              m_Creat_DT = Value
              NotifyPropertyChanged("Creat_DT")
          End If
      End Set
    End Property 
   Public Property Mod_BY As String 
      Get 
         Return m_Mod_BY
      End Get
      Set(ByVal Value As String)
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
              ' Trace: Mod_BY holds "ops" and "ops" is assigned again. The third test finds equal
              ' text, so there is no write and no notice; an unchanged name cannot be announced a
              ' second time through this setter.
              m_Mod_BY = Value
              NotifyPropertyChanged("Mod_BY")
          ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
              m_Mod_BY = Value
              NotifyPropertyChanged("Mod_BY")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY)) Then
              m_Mod_BY = Value
              NotifyPropertyChanged("Mod_BY")
          End If
      End Set
    End Property 
   Public Property Mod_DT As Nullable(Of Date) 
      Get 
         If Not m_Mod_DT.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Date)(m_Mod_DT.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Date))
          ' Nothing in this class stamps Mod_DT or Mod_BY when other fields change. They hold
          ' whatever the caller or the dto supplies.
          If Value.HasValue And Not m_Mod_DT.HasValue Then
              m_Mod_DT = Value
              NotifyPropertyChanged("Mod_DT")
          ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
              m_Mod_DT = Value
              NotifyPropertyChanged("Mod_DT")
          ElseIf (Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT)) Then
              m_Mod_DT = Value
              NotifyPropertyChanged("Mod_DT")
          End If
      End Set
    End Property 
   Public Property Activ_YN As String 
      Get 
         Return m_Activ_YN
      End Get
      Set(ByVal Value As String)
          ' Trace: field "Y", assign "" to clear it. The field is non-empty and the value empty,
          ' so "" is stored and a notice raised. A later assignment of Nothing then leaves the ""
          ' in place.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
              m_Activ_YN = Value
              NotifyPropertyChanged("Activ_YN")
          ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
              m_Activ_YN = Value
              NotifyPropertyChanged("Activ_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN)) Then
              m_Activ_YN = Value
              NotifyPropertyChanged("Activ_YN")
          End If
      End Set
    End Property 
   Public Property UPC_TX As String 
      Get 
         Return m_UPC_TX
      End Get
      Set(ByVal Value As String)
          ' UPC_TX and UPC are separate properties; writing one leaves the other unchanged.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX) Then
              m_UPC_TX = Value
              NotifyPropertyChanged("UPC_TX")
          ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value) Then
              m_UPC_TX = Value
              NotifyPropertyChanged("UPC_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX)) Then
              m_UPC_TX = Value
              NotifyPropertyChanged("UPC_TX")
          End If
      End Set
    End Property 
   Public Property Color As String 
      Get 
         Return m_Color
      End Get
      Set(ByVal Value As String)
          ' Color and Color_ID are copied independently by the loader, GetDto and GetClone, so a
          ' mismatch between them left by one setter survives all three.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Color) Then
              m_Color = Value
              NotifyPropertyChanged("Color")
          ElseIf Not String.IsNullOrEmpty(m_Color) And String.IsNullOrEmpty(Value) Then
              m_Color = Value
              NotifyPropertyChanged("Color")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color) AndAlso Not Value.Equals(m_Color)) Then
              m_Color = Value
              NotifyPropertyChanged("Color")
          End If
      End Set
    End Property 
   Public Property ItemType As String 
      Get 
         Return m_ItemType
      End Get
      Set(ByVal Value As String)
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemType) Then
              ' Any text is accepted as a type. Case differences count as changes, so replacing
              ' "kit" with "Kit" stores the new text and raises a notice.
              m_ItemType = Value
              NotifyPropertyChanged("ItemType")
          ElseIf Not String.IsNullOrEmpty(m_ItemType) And String.IsNullOrEmpty(Value) Then
              m_ItemType = Value
              NotifyPropertyChanged("ItemType")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemType) AndAlso Not Value.Equals(m_ItemType)) Then
              m_ItemType = Value
              NotifyPropertyChanged("ItemType")
          End If
      End Set
    End Property 
   Public Property Dept As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not Value.Equals(m_Dept)) Then
              m_Dept = Value
              NotifyPropertyChanged("Dept")
          End If
      End Set
    End Property 
   Public Property Category As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Category) AndAlso Not Value.Equals(m_Category)) Then
              m_Category = Value
              NotifyPropertyChanged("Category")
          End If
      End Set
    End Property 
   Public Property Sub_Category As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sub_Category) AndAlso Not Value.Equals(m_Sub_Category)) Then
              m_Sub_Category = Value
              NotifyPropertyChanged("Sub_Category")
          End If
      End Set
    End Property 
   Public Property Reg_Price_NR As Nullable(Of Decimal) 
      Get 
         If Not m_Reg_Price_NR.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Reg_Price_NR.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Reg_Price_NR is not checked against Amnt_NR, Prompt_For_Price_YN or any cost field.
          ' Each is set and announced on its own.
          If Value.HasValue And Not m_Reg_Price_NR.HasValue Then
              ' Trace: Nothing to 0.00 stores 0.00 with a notice. A price of zero is a value here,
              ' not a missing one, and it goes out in the dto as 0.00.
              m_Reg_Price_NR = Value
              NotifyPropertyChanged("Reg_Price_NR")
          ElseIf m_Reg_Price_NR.HasValue And Not Value.HasValue Then
              ' Clearing a price to Nothing takes this branch. GetDto then sends Nothing for
              ' Reg_Price_NR, not zero.
              m_Reg_Price_NR = Value
              NotifyPropertyChanged("Reg_Price_NR")
          ElseIf (Value.HasValue AndAlso m_Reg_Price_NR.HasValue AndAlso Not Value.Equals(m_Reg_Price_NR)) Then
              ' Decimal.Equals compares numbers, not scale, so 5.0 and 5.00 are equal. Assigning
              ' 5.00 over a stored 5.0 raises nothing, and the field keeps 5.0 with its one
              ' decimal place. A change of scale alone never reaches the current value, the dto or
              ' the baseline.
              m_Reg_Price_NR = Value
              NotifyPropertyChanged("Reg_Price_NR")
          End If
      End Set
    End Property 
   Public Property Amnt_NR As Nullable(Of Decimal) 
      Get 
         If Not m_Amnt_NR.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Amnt_NR.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Independent of Reg_Price_NR; nothing in this class keeps the two in step.
          If Value.HasValue And Not m_Amnt_NR.HasValue Then
              ' Trace: Nothing to 2.50 stores 2.50 with a notice. A following assignment of 2.5
              ' finds an equal value, raises nothing and leaves 2.50 in place.
              m_Amnt_NR = Value
              NotifyPropertyChanged("Amnt_NR")
          ElseIf m_Amnt_NR.HasValue And Not Value.HasValue Then
              m_Amnt_NR = Value
              NotifyPropertyChanged("Amnt_NR")
          ElseIf (Value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not Value.Equals(m_Amnt_NR)) Then
              m_Amnt_NR = Value
              NotifyPropertyChanged("Amnt_NR")
          End If
      End Set
    End Property 
   Public Property PriceChange_DT As Nullable(Of Date) 
      Get 
         If Not m_PriceChange_DT.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Date)(m_PriceChange_DT.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Date))
          ' Stored as given; nothing in this class compares it with the current date.
          If Value.HasValue And Not m_PriceChange_DT.HasValue Then
              ' Trace: field Nothing, assign a date, and it is stored with a notice. Assigning the
              ' same date again reaches the third test, which finds equal values and raises
              ' nothing.
              m_PriceChange_DT = Value
              NotifyPropertyChanged("PriceChange_DT")
          ElseIf m_PriceChange_DT.HasValue And Not Value.HasValue Then
              m_PriceChange_DT = Value
              NotifyPropertyChanged("PriceChange_DT")
          ElseIf (Value.HasValue AndAlso m_PriceChange_DT.HasValue AndAlso Not Value.Equals(m_PriceChange_DT)) Then
              m_PriceChange_DT = Value
              NotifyPropertyChanged("PriceChange_DT")
          End If
      End Set
    End Property 
   Public Property PriceEnd_DT As Nullable(Of Date) 
      Get 
         If Not m_PriceEnd_DT.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Date)(m_PriceEnd_DT.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Date))
          ' No check against PriceChange_DT. An end date earlier than the change date is stored as
          ' given.
          If Value.HasValue And Not m_PriceEnd_DT.HasValue Then
              m_PriceEnd_DT = Value
              NotifyPropertyChanged("PriceEnd_DT")
          ElseIf m_PriceEnd_DT.HasValue And Not Value.HasValue Then
              m_PriceEnd_DT = Value
              NotifyPropertyChanged("PriceEnd_DT")
          ElseIf (Value.HasValue AndAlso m_PriceEnd_DT.HasValue AndAlso Not Value.Equals(m_PriceEnd_DT)) Then
              m_PriceEnd_DT = Value
              NotifyPropertyChanged("PriceEnd_DT")
          End If
      End Set
    End Property 
   Public Property Mix_Name_TX As String 
      Get 
         Return m_Mix_Name_TX
      End Get
      Set(ByVal Value As String)
          ' Text replacing different text is announced even when the two differ only in a trailing
          ' tab or line break, because the compare is ordinal over every character.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mix_Name_TX) Then
              m_Mix_Name_TX = Value
              NotifyPropertyChanged("Mix_Name_TX")
          ElseIf Not String.IsNullOrEmpty(m_Mix_Name_TX) And String.IsNullOrEmpty(Value) Then
              m_Mix_Name_TX = Value
              NotifyPropertyChanged("Mix_Name_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mix_Name_TX) AndAlso Not Value.Equals(m_Mix_Name_TX)) Then
              m_Mix_Name_TX = Value
              NotifyPropertyChanged("Mix_Name_TX")
          End If
      End Set
    End Property 
   Public Property UPC As String 
      Get 
         Return m_UPC
      End Get
      Set(ByVal Value As String)
          ' Trace: "012345" over "12345". Both are non-empty and unequal as text, so the
          ' six-character value is stored and a notice raised. The digits are never compared as a
          ' number.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC) Then
              m_UPC = Value
              NotifyPropertyChanged("UPC")
          ElseIf Not String.IsNullOrEmpty(m_UPC) And String.IsNullOrEmpty(Value) Then
              m_UPC = Value
              NotifyPropertyChanged("UPC")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC) AndAlso Not Value.Equals(m_UPC)) Then
              m_UPC = Value
              NotifyPropertyChanged("UPC")
          End If
      End Set
    End Property 
   Public Property PLU As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PLU) AndAlso Not Value.Equals(m_PLU)) Then
              m_PLU = Value
              NotifyPropertyChanged("PLU")
          End If
      End Set
    End Property 
   Public Property AutoSku As String 
      Get 
         Return m_AutoSku
      End Get
      Set(ByVal Value As String)
          ' Nothing generates this value here. It is set only by assignment, the field
          ' constructor, CancelEdit and loads, and an item nobody has filled holds Nothing.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_AutoSku) Then
              m_AutoSku = Value
              NotifyPropertyChanged("AutoSku")
          ElseIf Not String.IsNullOrEmpty(m_AutoSku) And String.IsNullOrEmpty(Value) Then
              m_AutoSku = Value
              NotifyPropertyChanged("AutoSku")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_AutoSku) AndAlso Not Value.Equals(m_AutoSku)) Then
              m_AutoSku = Value
              NotifyPropertyChanged("AutoSku")
          End If
      End Set
    End Property 
   Public Property Ref_Custom_ID As Nullable(Of Decimal) 
      Get 
         If Not m_Ref_Custom_ID.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Ref_Custom_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Ref_Custom_ID and Custom are separate fields; changing the ID leaves the text as it
          ' was.
          If Value.HasValue And Not m_Ref_Custom_ID.HasValue Then
              m_Ref_Custom_ID = Value
              NotifyPropertyChanged("Ref_Custom_ID")
          ElseIf m_Ref_Custom_ID.HasValue And Not Value.HasValue Then
              ' Clearing the ID leaves Custom holding its text, so an item can carry a custom name
              ' with no custom ID after this branch runs.
              m_Ref_Custom_ID = Value
              NotifyPropertyChanged("Ref_Custom_ID")
          ElseIf (Value.HasValue AndAlso m_Ref_Custom_ID.HasValue AndAlso Not Value.Equals(m_Ref_Custom_ID)) Then
              m_Ref_Custom_ID = Value
              NotifyPropertyChanged("Ref_Custom_ID")
          End If
      End Set
    End Property 
   Public Property Custom As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Custom) AndAlso Not Value.Equals(m_Custom)) Then
              m_Custom = Value
              NotifyPropertyChanged("Custom")
          End If
      End Set
    End Property 
   Public Property Unit_Name_TX As String 
      Get 
         Return m_Unit_Name_TX
      End Get
      Set(ByVal Value As String)
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
              ' Trace: "lb" then "LB". The ordinal compare sees different text, so "LB" is stored
              ' with a notice, and Ref_Unit_CD is not consulted or changed.
              m_Unit_Name_TX = Value
              NotifyPropertyChanged("Unit_Name_TX")
          ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(Value) Then
              m_Unit_Name_TX = Value
              NotifyPropertyChanged("Unit_Name_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not Value.Equals(m_Unit_Name_TX)) Then
              m_Unit_Name_TX = Value
              NotifyPropertyChanged("Unit_Name_TX")
          End If
      End Set
    End Property 
   Public Property Mfg_Type_Name_TX As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mfg_Type_Name_TX) AndAlso Not Value.Equals(m_Mfg_Type_Name_TX)) Then
              m_Mfg_Type_Name_TX = Value
              NotifyPropertyChanged("Mfg_Type_Name_TX")
          End If
      End Set
    End Property 
   Public Property Mfg_Type_CD As Nullable(Of Decimal) 
      Get 
         If Not m_Mfg_Type_CD.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Mfg_Type_CD.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Mfg_Type_CD and Mfg_Type_Name_TX are set independently.
          If Value.HasValue And Not m_Mfg_Type_CD.HasValue Then
              m_Mfg_Type_CD = Value
              NotifyPropertyChanged("Mfg_Type_CD")
          ElseIf m_Mfg_Type_CD.HasValue And Not Value.HasValue Then
              m_Mfg_Type_CD = Value
              NotifyPropertyChanged("Mfg_Type_CD")
          ElseIf (Value.HasValue AndAlso m_Mfg_Type_CD.HasValue AndAlso Not Value.Equals(m_Mfg_Type_CD)) Then
              m_Mfg_Type_CD = Value
              NotifyPropertyChanged("Mfg_Type_CD")
          End If
      End Set
    End Property 
   Public Property Deposit_Item_ID As Nullable(Of Decimal) 
      Get 
         If Not m_Deposit_Item_ID.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Deposit_Item_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' The matching Deposit_Item_Name_TX is a separate field. Changing the ID does not
          ' refresh the name, so the two can disagree until both are set.
          If Value.HasValue And Not m_Deposit_Item_ID.HasValue Then
              m_Deposit_Item_ID = Value
              NotifyPropertyChanged("Deposit_Item_ID")
          ElseIf m_Deposit_Item_ID.HasValue And Not Value.HasValue Then
              m_Deposit_Item_ID = Value
              NotifyPropertyChanged("Deposit_Item_ID")
          ElseIf (Value.HasValue AndAlso m_Deposit_Item_ID.HasValue AndAlso Not Value.Equals(m_Deposit_Item_ID)) Then
              m_Deposit_Item_ID = Value
              NotifyPropertyChanged("Deposit_Item_ID")
          End If
      End Set
    End Property 
   Public Property Tax1_ID As Nullable(Of Decimal) 
      Get 
         If Not m_Tax1_ID.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Tax1_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Tax1_ID, Tax2_ID and Tax3_ID are separate slots, each set and announced on its own.
          ' The same ID may sit in two slots, and none of them is checked against Tax_YN.
          If Value.HasValue And Not m_Tax1_ID.HasValue Then
              m_Tax1_ID = Value
              NotifyPropertyChanged("Tax1_ID")
          ElseIf m_Tax1_ID.HasValue And Not Value.HasValue Then
              m_Tax1_ID = Value
              NotifyPropertyChanged("Tax1_ID")
          ElseIf (Value.HasValue AndAlso m_Tax1_ID.HasValue AndAlso Not Value.Equals(m_Tax1_ID)) Then
              m_Tax1_ID = Value
              NotifyPropertyChanged("Tax1_ID")
          End If
      End Set
    End Property 
   Public Property Tax2_ID As Nullable(Of Decimal) 
      Get 
         If Not m_Tax2_ID.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Tax2_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          If Value.HasValue And Not m_Tax2_ID.HasValue Then
              ' Trace: Tax1_ID holds 5, then Tax2_ID is set to 5. This setter compares only with
              ' its own field, which is Nothing, so 5 is stored with a notice and both slots now
              ' hold 5.
              m_Tax2_ID = Value
              NotifyPropertyChanged("Tax2_ID")
          ElseIf m_Tax2_ID.HasValue And Not Value.HasValue Then
              m_Tax2_ID = Value
              NotifyPropertyChanged("Tax2_ID")
          ElseIf (Value.HasValue AndAlso m_Tax2_ID.HasValue AndAlso Not Value.Equals(m_Tax2_ID)) Then
              m_Tax2_ID = Value
              NotifyPropertyChanged("Tax2_ID")
          End If
      End Set
    End Property 
   Public Property Tax3_ID As Nullable(Of Decimal) 
      Get 
         If Not m_Tax3_ID.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Tax3_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          If Value.HasValue And Not m_Tax3_ID.HasValue Then
              ' Clearing Tax2_ID does not shift Tax3_ID into its place. Each slot keeps its own
              ' value, so Tax3_ID can hold a value while Tax2_ID is Nothing.
              m_Tax3_ID = Value
              NotifyPropertyChanged("Tax3_ID")
          ElseIf m_Tax3_ID.HasValue And Not Value.HasValue Then
              m_Tax3_ID = Value
              NotifyPropertyChanged("Tax3_ID")
          ElseIf (Value.HasValue AndAlso m_Tax3_ID.HasValue AndAlso Not Value.Equals(m_Tax3_ID)) Then
              m_Tax3_ID = Value
              NotifyPropertyChanged("Tax3_ID")
          End If
      End Set
    End Property 
   Public Property Deposit_Item_Name_TX As String 
      Get 
         Return m_Deposit_Item_Name_TX
      End Get
      Set(ByVal Value As String)
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Deposit_Item_Name_TX) Then
              ' Can hold a name while Deposit_Item_ID is Nothing, and the reverse; the two setters
              ' never read each other's field.
              m_Deposit_Item_Name_TX = Value
              NotifyPropertyChanged("Deposit_Item_Name_TX")
          ElseIf Not String.IsNullOrEmpty(m_Deposit_Item_Name_TX) And String.IsNullOrEmpty(Value) Then
              m_Deposit_Item_Name_TX = Value
              NotifyPropertyChanged("Deposit_Item_Name_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Deposit_Item_Name_TX) AndAlso Not Value.Equals(m_Deposit_Item_Name_TX)) Then
              m_Deposit_Item_Name_TX = Value
              NotifyPropertyChanged("Deposit_Item_Name_TX")
          End If
      End Set
    End Property 
   Public Property Inventory_Qty_NR As Nullable(Of Decimal) 
      Get 
         If Not m_Inventory_Qty_NR.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Inventory_Qty_NR.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Quantity with no range check, so a negative count is stored as given.
          If Value.HasValue And Not m_Inventory_Qty_NR.HasValue Then
              m_Inventory_Qty_NR = Value
              NotifyPropertyChanged("Inventory_Qty_NR")
          ElseIf m_Inventory_Qty_NR.HasValue And Not Value.HasValue Then
              m_Inventory_Qty_NR = Value
              NotifyPropertyChanged("Inventory_Qty_NR")
          ElseIf (Value.HasValue AndAlso m_Inventory_Qty_NR.HasValue AndAlso Not Value.Equals(m_Inventory_Qty_NR)) Then
              m_Inventory_Qty_NR = Value
              NotifyPropertyChanged("Inventory_Qty_NR")
          End If
      End Set
    End Property 
   Public Property Average_Margin_Cost_NR As Nullable(Of Decimal) 
      Get 
         If Not m_Average_Margin_Cost_NR.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Average_Margin_Cost_NR.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Average_Margin_Cost_NR and Catalog_Margin_Cost_NR are stored side by side, and neither
          ' is derived from the other.
          If Value.HasValue And Not m_Average_Margin_Cost_NR.HasValue Then
              m_Average_Margin_Cost_NR = Value
              NotifyPropertyChanged("Average_Margin_Cost_NR")
          ElseIf m_Average_Margin_Cost_NR.HasValue And Not Value.HasValue Then
              m_Average_Margin_Cost_NR = Value
              NotifyPropertyChanged("Average_Margin_Cost_NR")
          ElseIf (Value.HasValue AndAlso m_Average_Margin_Cost_NR.HasValue AndAlso Not Value.Equals(m_Average_Margin_Cost_NR)) Then
              m_Average_Margin_Cost_NR = Value
              NotifyPropertyChanged("Average_Margin_Cost_NR")
          End If
      End Set
    End Property 
   Public Property Catalog_Margin_Cost_NR As Nullable(Of Decimal) 
      Get 
         If Not m_Catalog_Margin_Cost_NR.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Catalog_Margin_Cost_NR.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Trace: 1.25 to 1.30 stores 1.30 with a notice. 1.30 to 1.3 finds equal values and
          ' keeps 1.30, so GetDto still sends two decimal places.
          If Value.HasValue And Not m_Catalog_Margin_Cost_NR.HasValue Then
              m_Catalog_Margin_Cost_NR = Value
              NotifyPropertyChanged("Catalog_Margin_Cost_NR")
          ElseIf m_Catalog_Margin_Cost_NR.HasValue And Not Value.HasValue Then
              m_Catalog_Margin_Cost_NR = Value
              NotifyPropertyChanged("Catalog_Margin_Cost_NR")
          ElseIf (Value.HasValue AndAlso m_Catalog_Margin_Cost_NR.HasValue AndAlso Not Value.Equals(m_Catalog_Margin_Cost_NR)) Then
              m_Catalog_Margin_Cost_NR = Value
              NotifyPropertyChanged("Catalog_Margin_Cost_NR")
          End If
      End Set
    End Property 
   Public Property Discontinued_YN As String 
      Get 
         Return m_Discontinued_YN
      End Get
      Set(ByVal Value As String)
          ' Discontinued_YN and Activ_YN are independent, so any combination of the two can be
          ' stored.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
              m_Discontinued_YN = Value
              NotifyPropertyChanged("Discontinued_YN")
          ElseIf Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(Value) Then
              m_Discontinued_YN = Value
              NotifyPropertyChanged("Discontinued_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Discontinued_YN) AndAlso Not Value.Equals(m_Discontinued_YN)) Then
              m_Discontinued_YN = Value
              NotifyPropertyChanged("Discontinued_YN")
          End If
      End Set
    End Property 
   Public Property TransmitToScale_YN As String 
      Get 
         Return m_TransmitToScale_YN
      End Get
      Set(ByVal Value As String)
          ' Only stored. TransmitToScale_YN and SendSpecialPrices_YN do not depend on each other
          ' here.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_TransmitToScale_YN) Then
              m_TransmitToScale_YN = Value
              NotifyPropertyChanged("TransmitToScale_YN")
          ElseIf Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(Value) Then
              m_TransmitToScale_YN = Value
              NotifyPropertyChanged("TransmitToScale_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_TransmitToScale_YN) AndAlso Not Value.Equals(m_TransmitToScale_YN)) Then
              m_TransmitToScale_YN = Value
              NotifyPropertyChanged("TransmitToScale_YN")
          End If
      End Set
    End Property 
   Public Property CalculateQtyFromPrice_YN As String 
      Get 
         Return m_CalculateQtyFromPrice_YN
      End Get
      Set(ByVal Value As String)
          ' Not checked against Fract_YN or Variable_Weight_YN; each flag is set on its own.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) Then
              m_CalculateQtyFromPrice_YN = Value
              NotifyPropertyChanged("CalculateQtyFromPrice_YN")
          ElseIf Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) And String.IsNullOrEmpty(Value) Then
              m_CalculateQtyFromPrice_YN = Value
              NotifyPropertyChanged("CalculateQtyFromPrice_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) AndAlso Not Value.Equals(m_CalculateQtyFromPrice_YN)) Then
              m_CalculateQtyFromPrice_YN = Value
              NotifyPropertyChanged("CalculateQtyFromPrice_YN")
          End If
      End Set
    End Property 
   Public Property SendSpecialPrices_YN As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) AndAlso Not Value.Equals(m_SendSpecialPrices_YN)) Then
              m_SendSpecialPrices_YN = Value
              NotifyPropertyChanged("SendSpecialPrices_YN")
          End If
      End Set
    End Property 
   Public Property PLU_TX As String 
      Get 
         Return m_PLU_TX
      End Get
      Set(ByVal Value As String)
          ' PLU_TX and PLU are separate properties; writing one leaves the other unchanged.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PLU_TX) Then
              m_PLU_TX = Value
              NotifyPropertyChanged("PLU_TX")
          ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(Value) Then
              m_PLU_TX = Value
              NotifyPropertyChanged("PLU_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) AndAlso Not Value.Equals(m_PLU_TX)) Then
              m_PLU_TX = Value
              NotifyPropertyChanged("PLU_TX")
          End If
      End Set
    End Property 
   Public Property Override_Desc_YN As String 
      Get 
         Return m_Override_Desc_YN
      End Get
      Set(ByVal Value As String)
          ' Stored apart from Scale_Desc_TX; setting this flag does not fill or clear the scale
          ' description.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Override_Desc_YN) Then
              m_Override_Desc_YN = Value
              NotifyPropertyChanged("Override_Desc_YN")
          ElseIf Not String.IsNullOrEmpty(m_Override_Desc_YN) And String.IsNullOrEmpty(Value) Then
              m_Override_Desc_YN = Value
              NotifyPropertyChanged("Override_Desc_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Override_Desc_YN) AndAlso Not Value.Equals(m_Override_Desc_YN)) Then
              m_Override_Desc_YN = Value
              NotifyPropertyChanged("Override_Desc_YN")
          End If
      End Set
    End Property 
   Public Property Scale_Desc_TX As String 
      Get 
         Return m_Scale_Desc_TX
      End Get
      Set(ByVal Value As String)
          ' Free text with no length check. Empty and Nothing count alike under the string setter
          ' rule.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Scale_Desc_TX) Then
              m_Scale_Desc_TX = Value
              NotifyPropertyChanged("Scale_Desc_TX")
          ElseIf Not String.IsNullOrEmpty(m_Scale_Desc_TX) And String.IsNullOrEmpty(Value) Then
              m_Scale_Desc_TX = Value
              NotifyPropertyChanged("Scale_Desc_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Scale_Desc_TX) AndAlso Not Value.Equals(m_Scale_Desc_TX)) Then
              m_Scale_Desc_TX = Value
              NotifyPropertyChanged("Scale_Desc_TX")
          End If
      End Set
    End Property 
   Public Property Wrapped_Tare_Wght_NR As Nullable(Of Decimal) 
      Get 
         If Not m_Wrapped_Tare_Wght_NR.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Wrapped_Tare_Wght_NR.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Wrapped_Tare_Wght_NR and Unwrapped_Tare_Wght_NR are not compared with each other, and
          ' either may be Nothing while the other holds a value.
          If Value.HasValue And Not m_Wrapped_Tare_Wght_NR.HasValue Then
              m_Wrapped_Tare_Wght_NR = Value
              NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
          ElseIf m_Wrapped_Tare_Wght_NR.HasValue And Not Value.HasValue Then
              m_Wrapped_Tare_Wght_NR = Value
              NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
          ElseIf (Value.HasValue AndAlso m_Wrapped_Tare_Wght_NR.HasValue AndAlso Not Value.Equals(m_Wrapped_Tare_Wght_NR)) Then
              m_Wrapped_Tare_Wght_NR = Value
              NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
          End If
      End Set
    End Property 
   Public Property Unwrapped_Tare_Wght_NR As Nullable(Of Decimal) 
      Get 
         If Not m_Unwrapped_Tare_Wght_NR.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Unwrapped_Tare_Wght_NR.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          If Value.HasValue And Not m_Unwrapped_Tare_Wght_NR.HasValue Then
              m_Unwrapped_Tare_Wght_NR = Value
              NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
          ElseIf m_Unwrapped_Tare_Wght_NR.HasValue And Not Value.HasValue Then
              m_Unwrapped_Tare_Wght_NR = Value
              NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
          ElseIf (Value.HasValue AndAlso m_Unwrapped_Tare_Wght_NR.HasValue AndAlso Not Value.Equals(m_Unwrapped_Tare_Wght_NR)) Then
              m_Unwrapped_Tare_Wght_NR = Value
              NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
          End If
      End Set
    End Property 
   Public Property Ingredients_TX As String 
      Get 
         Return m_Ingredients_TX
      End Get
      Set(ByVal Value As String)
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ingredients_TX) Then
              ' Multi-line text is stored whole, line breaks included. The compare covers every
              ' character, so changing a single line break raises a notice.
              m_Ingredients_TX = Value
              NotifyPropertyChanged("Ingredients_TX")
          ElseIf Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(Value) Then
              m_Ingredients_TX = Value
              NotifyPropertyChanged("Ingredients_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ingredients_TX) AndAlso Not Value.Equals(m_Ingredients_TX)) Then
              m_Ingredients_TX = Value
              NotifyPropertyChanged("Ingredients_TX")
          End If
      End Set
    End Property 
   Public Property Ingredients_ID As Nullable(Of Decimal) 
      Get 
         If Not m_Ingredients_ID.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Ingredients_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Ingredients_ID, Ingredients_TX and Store_Ingredients_TX are three independent fields
          ' with no link enforced here.
          If Value.HasValue And Not m_Ingredients_ID.HasValue Then
              m_Ingredients_ID = Value
              NotifyPropertyChanged("Ingredients_ID")
          ElseIf m_Ingredients_ID.HasValue And Not Value.HasValue Then
              m_Ingredients_ID = Value
              NotifyPropertyChanged("Ingredients_ID")
          ElseIf (Value.HasValue AndAlso m_Ingredients_ID.HasValue AndAlso Not Value.Equals(m_Ingredients_ID)) Then
              m_Ingredients_ID = Value
              NotifyPropertyChanged("Ingredients_ID")
          End If
      End Set
    End Property 
   Public Property Shelf_Life_TX As String 
      Get 
         Return m_Shelf_Life_TX
      End Get
      Set(ByVal Value As String)
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Shelf_Life_TX) Then
              ' Held as text, not as a number or a span of time, so "7" and "7 days" are just
              ' different strings and nothing converts one into the other.
              m_Shelf_Life_TX = Value
              NotifyPropertyChanged("Shelf_Life_TX")
          ElseIf Not String.IsNullOrEmpty(m_Shelf_Life_TX) And String.IsNullOrEmpty(Value) Then
              m_Shelf_Life_TX = Value
              NotifyPropertyChanged("Shelf_Life_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Shelf_Life_TX) AndAlso Not Value.Equals(m_Shelf_Life_TX)) Then
              m_Shelf_Life_TX = Value
              NotifyPropertyChanged("Shelf_Life_TX")
          End If
      End Set
    End Property 
   Public Property Product_Life_TX As String 
      Get 
         Return m_Product_Life_TX
      End Get
      Set(ByVal Value As String)
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Life_TX) Then
              ' Sits beside Shelf_Life_TX with no check between them. Text that is not a duration
              ' at all is stored as given.
              m_Product_Life_TX = Value
              NotifyPropertyChanged("Product_Life_TX")
          ElseIf Not String.IsNullOrEmpty(m_Product_Life_TX) And String.IsNullOrEmpty(Value) Then
              m_Product_Life_TX = Value
              NotifyPropertyChanged("Product_Life_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Product_Life_TX) AndAlso Not Value.Equals(m_Product_Life_TX)) Then
              m_Product_Life_TX = Value
              NotifyPropertyChanged("Product_Life_TX")
          End If
      End Set
    End Property 
   Public Property Dept_Num_ID As Nullable(Of Decimal) 
      Get 
         If Not m_Dept_Num_ID.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Dept_Num_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          If Value.HasValue And Not m_Dept_Num_ID.HasValue Then
              ' Trace: Dept_ID 4 and Dept_Num_ID Nothing, then Dept_Num_ID is set to 40. This
              ' branch stores 40 with a notice, Dept_ID stays 4, and no notice goes out for it.
              m_Dept_Num_ID = Value
              NotifyPropertyChanged("Dept_Num_ID")
          ElseIf m_Dept_Num_ID.HasValue And Not Value.HasValue Then
              m_Dept_Num_ID = Value
              NotifyPropertyChanged("Dept_Num_ID")
          ElseIf (Value.HasValue AndAlso m_Dept_Num_ID.HasValue AndAlso Not Value.Equals(m_Dept_Num_ID)) Then
              m_Dept_Num_ID = Value
              NotifyPropertyChanged("Dept_Num_ID")
          End If
      End Set
    End Property 
   Public Property Target_Margin_NR As Nullable(Of Decimal) 
      Get 
         If Not m_Target_Margin_NR.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Target_Margin_NR.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Margin with no range check. It is not compared with Average_Margin_Cost_NR,
          ' Catalog_Margin_Cost_NR or Reg_Price_NR.
          If Value.HasValue And Not m_Target_Margin_NR.HasValue Then
              m_Target_Margin_NR = Value
              NotifyPropertyChanged("Target_Margin_NR")
          ElseIf m_Target_Margin_NR.HasValue And Not Value.HasValue Then
              m_Target_Margin_NR = Value
              NotifyPropertyChanged("Target_Margin_NR")
          ElseIf (Value.HasValue AndAlso m_Target_Margin_NR.HasValue AndAlso Not Value.Equals(m_Target_Margin_NR)) Then
              m_Target_Margin_NR = Value
              NotifyPropertyChanged("Target_Margin_NR")
          End If
      End Set
    End Property 
   Public Property Store_Ingredients_TX As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Ingredients_TX) AndAlso Not Value.Equals(m_Store_Ingredients_TX)) Then
              m_Store_Ingredients_TX = Value
              NotifyPropertyChanged("Store_Ingredients_TX")
          End If
      End Set
    End Property 
   Public Property Store_Name_TX As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Name_TX) AndAlso Not Value.Equals(m_Store_Name_TX)) Then
              m_Store_Name_TX = Value
              NotifyPropertyChanged("Store_Name_TX")
          End If
      End Set
    End Property 
   Public Property No_Name_Overwrite_YN As String 
      Get 
         Return m_No_Name_Overwrite_YN
      End Get
      Set(ByVal Value As String)
          ' Only stored. The Name_TX setter accepts writes whatever this flag holds.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_No_Name_Overwrite_YN) Then
              m_No_Name_Overwrite_YN = Value
              NotifyPropertyChanged("No_Name_Overwrite_YN")
          ElseIf Not String.IsNullOrEmpty(m_No_Name_Overwrite_YN) And String.IsNullOrEmpty(Value) Then
              m_No_Name_Overwrite_YN = Value
              NotifyPropertyChanged("No_Name_Overwrite_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_No_Name_Overwrite_YN) AndAlso Not Value.Equals(m_No_Name_Overwrite_YN)) Then
              m_No_Name_Overwrite_YN = Value
              NotifyPropertyChanged("No_Name_Overwrite_YN")
          End If
      End Set
    End Property 
   Public Property No_Ingredients_Overwrite_YN As String 
      Get 
         Return m_No_Ingredients_Overwrite_YN
      End Get
      Set(ByVal Value As String)
          ' Only stored. The Ingredients_TX and Store_Ingredients_TX setters accept writes
          ' whatever this flag holds.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) Then
              m_No_Ingredients_Overwrite_YN = Value
              NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
          ElseIf Not String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) And String.IsNullOrEmpty(Value) Then
              m_No_Ingredients_Overwrite_YN = Value
              NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) AndAlso Not Value.Equals(m_No_Ingredients_Overwrite_YN)) Then
              m_No_Ingredients_Overwrite_YN = Value
              NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
          End If
      End Set
    End Property 
   Public Property Label_Format_TX As String 
      Get 
         Return m_Label_Format_TX
      End Get
      Set(ByVal Value As String)
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Label_Format_TX) Then
              ' Stored as given; nothing here checks the text against a list of known label
              ' formats.
              m_Label_Format_TX = Value
              NotifyPropertyChanged("Label_Format_TX")
          ElseIf Not String.IsNullOrEmpty(m_Label_Format_TX) And String.IsNullOrEmpty(Value) Then
              m_Label_Format_TX = Value
              NotifyPropertyChanged("Label_Format_TX")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Label_Format_TX) AndAlso Not Value.Equals(m_Label_Format_TX)) Then
              m_Label_Format_TX = Value
              NotifyPropertyChanged("Label_Format_TX")
          End If
      End Set
    End Property 
   Public Property Force_Tare_YN As String 
      Get 
         Return m_Force_Tare_YN
      End Get
      Set(ByVal Value As String)
          ' Stored apart from the two tare weights. Setting it does not require either weight to
          ' hold a value.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Force_Tare_YN) Then
              m_Force_Tare_YN = Value
              NotifyPropertyChanged("Force_Tare_YN")
          ElseIf Not String.IsNullOrEmpty(m_Force_Tare_YN) And String.IsNullOrEmpty(Value) Then
              m_Force_Tare_YN = Value
              NotifyPropertyChanged("Force_Tare_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Force_Tare_YN) AndAlso Not Value.Equals(m_Force_Tare_YN)) Then
              m_Force_Tare_YN = Value
              NotifyPropertyChanged("Force_Tare_YN")
          End If
      End Set
    End Property 
   Public Property Product_Group_TX As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Product_Group_TX) AndAlso Not Value.Equals(m_Product_Group_TX)) Then
              m_Product_Group_TX = Value
              NotifyPropertyChanged("Product_Group_TX")
          End If
      End Set
    End Property 
   Public Property Update_Base_Case_Costs_YN As String 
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
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) AndAlso Not Value.Equals(m_Update_Base_Case_Costs_YN)) Then
              m_Update_Base_Case_Costs_YN = Value
              NotifyPropertyChanged("Update_Base_Case_Costs_YN")
          End If
      End Set
    End Property 
   Public Property Auto_Update_Cost_YN As String 
      Get 
         Return m_Auto_Update_Cost_YN
      End Get
      Set(ByVal Value As String)
          ' Only stored. Nothing in this class updates a cost field when this flag or
          ' Update_Base_Case_Costs_YN changes.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Auto_Update_Cost_YN) Then
              m_Auto_Update_Cost_YN = Value
              NotifyPropertyChanged("Auto_Update_Cost_YN")
          ElseIf Not String.IsNullOrEmpty(m_Auto_Update_Cost_YN) And String.IsNullOrEmpty(Value) Then
              m_Auto_Update_Cost_YN = Value
              NotifyPropertyChanged("Auto_Update_Cost_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Auto_Update_Cost_YN) AndAlso Not Value.Equals(m_Auto_Update_Cost_YN)) Then
              m_Auto_Update_Cost_YN = Value
              NotifyPropertyChanged("Auto_Update_Cost_YN")
          End If
      End Set
    End Property 
   Public Property Web_Item_YN As String 
      Get 
         Return m_Web_Item_YN
      End Get
      Set(ByVal Value As String)
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Item_YN) Then
              ' Trace: "Y" to "N" reaches the third branch and raises a notice.
              ' Ref_Web_Category_ID keeps its value, so the flag can change while the web category
              ' stays as it was.
              m_Web_Item_YN = Value
              NotifyPropertyChanged("Web_Item_YN")
          ElseIf Not String.IsNullOrEmpty(m_Web_Item_YN) And String.IsNullOrEmpty(Value) Then
              m_Web_Item_YN = Value
              NotifyPropertyChanged("Web_Item_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Item_YN) AndAlso Not Value.Equals(m_Web_Item_YN)) Then
              m_Web_Item_YN = Value
              NotifyPropertyChanged("Web_Item_YN")
          End If
      End Set
    End Property 
   Public Property Ref_Web_Category_ID As Nullable(Of Decimal) 
      Get 
         If Not m_Ref_Web_Category_ID.HasValue Then 
            Return Nothing 
         Else 
            Return New Nullable(Of Decimal)(m_Ref_Web_Category_ID.Value )
         End If 
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
          ' Can hold a value whatever Web_Item_YN holds.
          If Value.HasValue And Not m_Ref_Web_Category_ID.HasValue Then
              m_Ref_Web_Category_ID = Value
              NotifyPropertyChanged("Ref_Web_Category_ID")
          ElseIf m_Ref_Web_Category_ID.HasValue And Not Value.HasValue Then
              m_Ref_Web_Category_ID = Value
              NotifyPropertyChanged("Ref_Web_Category_ID")
          ElseIf (Value.HasValue AndAlso m_Ref_Web_Category_ID.HasValue AndAlso Not Value.Equals(m_Ref_Web_Category_ID)) Then
              m_Ref_Web_Category_ID = Value
              NotifyPropertyChanged("Ref_Web_Category_ID")
          End If
      End Set
    End Property 
   Public Property Prompt_For_Description_YN As String 
      Get 
         Return m_Prompt_For_Description_YN
      End Get
      Set(ByVal Value As String)
          ' Last data property. Each property carries its own copy of the three-branch body, so a
          ' change to the setter rule has to be made in every one of them.
          If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Prompt_For_Description_YN) Then
              m_Prompt_For_Description_YN = Value
              NotifyPropertyChanged("Prompt_For_Description_YN")
          ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Description_YN) And String.IsNullOrEmpty(Value) Then
              m_Prompt_For_Description_YN = Value
              NotifyPropertyChanged("Prompt_For_Description_YN")
          ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Description_YN) AndAlso Not Value.Equals(m_Prompt_For_Description_YN)) Then
              m_Prompt_For_Description_YN = Value
              NotifyPropertyChanged("Prompt_For_Description_YN")
          End If
      End Set
    End Property 

   ''' <summary>
   ''' Returns the value captured by the last AcceptChanges. After the field constructor it is
   ''' Nothing even when Item_ID holds a value. BeginEdit and CancelEdit never touch it.
   ''' </summary>
   Public ReadOnly Property OriginalItem_ID As Nullable(Of Decimal) 
      Get
         ' Returns the field directly, without the HasValue test and rebuilt Nullable that the
         ' current-value getters use. Both forms hand the caller an equal value.
         Return m_OrgItem_ID
       End Get   
    End Property 
   ''' <summary>
   ''' Nothing until the first AcceptChanges. After a load with Accept set to True it equals the
   ''' Name_TX stored by that load, which may be Nothing where the dto held "".
   ''' </summary>
   Public ReadOnly Property OriginalName_TX As String 
      Get
         Return m_OrgName_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalDesc_TX As String 
      Get
         ' String.Equals treats Nothing and "" as different, while the setters treat them as the
         ' same. A check that compares this with Desc_TX using Equals can therefore report a
         ' difference the setter would have ignored. For example, an item built by the field
         ' constructor with "" and never accepted returns "" from Desc_TX and Nothing from here.
         Return m_OrgDesc_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalDept_ID As Nullable(Of Decimal) 
      Get
         Return m_OrgDept_ID
       End Get   
    End Property 
   Public ReadOnly Property OriginalCategory_ID As Nullable(Of Decimal) 
      Get
         Return m_OrgCategory_ID
       End Get   
    End Property 
   Public ReadOnly Property OriginalSub_Category_ID As Nullable(Of Decimal) 
      Get
         Return m_OrgSub_Category_ID
       End Get   
    End Property 
   Public ReadOnly Property OriginalStyle_TX As String 
      Get
         Return m_OrgStyle_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalSize_TX As String 
      Get
         Return m_OrgSize_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalRef_Unit_CD As Nullable(Of Decimal) 
      Get
         Return m_OrgRef_Unit_CD
       End Get   
    End Property 
   Public ReadOnly Property OriginalColor_ID As Nullable(Of Decimal) 
      Get
         Return m_OrgColor_ID
       End Get   
    End Property 
   Public ReadOnly Property OriginalMfg_ID As Nullable(Of Decimal) 
      Get
         Return m_OrgMfg_ID
       End Get   
    End Property 
   Public ReadOnly Property OriginalVendor_Name_TX As String 
      Get
         Return m_OrgVendor_Name_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalRef_Item_CD As String 
      Get
         Return m_OrgRef_Item_CD
       End Get   
    End Property 
   Public ReadOnly Property OriginalImage_Url_TX As String 
      Get
         Return m_OrgImage_Url_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalTax_YN As String 
      Get
         Return m_OrgTax_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalFract_YN As String 
      Get
         Return m_OrgFract_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalPrompt_For_Price_YN As String 
      Get
         Return m_OrgPrompt_For_Price_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalPOS_Discountable_YN As String 
      Get
         Return m_OrgPOS_Discountable_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalVariable_Weight_YN As String 
      Get
         Return m_OrgVariable_Weight_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalFood_Stamps_YN As String 
      Get
         Return m_OrgFood_Stamps_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalRain_Check_YN As String 
      Get
         Return m_OrgRain_Check_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalCreat_BY As String 
      Get
         Return m_OrgCreat_BY
       End Get   
    End Property 
   Public ReadOnly Property OriginalCreat_DT As Nullable(Of Date) 
      Get
         ' Holds the creation date as of the last accept, Kind included. A later Creat_DT
         ' assignment with the same ticks but another Kind is not stored, so it shows neither in
         ' Creat_DT nor as a difference against this value.
         Return m_OrgCreat_DT
       End Get   
    End Property 
   Public ReadOnly Property OriginalMod_BY As String 
      Get
         Return m_OrgMod_BY
       End Get   
    End Property 
   Public ReadOnly Property OriginalMod_DT As Nullable(Of Date) 
      Get
         ' After a load with Accept set to True this holds the Mod_DT actually stored, which is
         ' the dto's value unless the setter kept the earlier one under its ticks-only rule.
         Return m_OrgMod_DT
       End Get   
    End Property 
   Public ReadOnly Property OriginalActiv_YN As String 
      Get
         Return m_OrgActiv_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalUPC_TX As String 
      Get
         Return m_OrgUPC_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalColor As String 
      Get
         Return m_OrgColor
       End Get   
    End Property 
   Public ReadOnly Property OriginalItemType As String 
      Get
         Return m_OrgItemType
       End Get   
    End Property 
   Public ReadOnly Property OriginalDept As String 
      Get
         Return m_OrgDept
       End Get   
    End Property 
   Public ReadOnly Property OriginalCategory As String 
      Get
         Return m_OrgCategory
       End Get   
    End Property 
   Public ReadOnly Property OriginalSub_Category As String 
      Get
         Return m_OrgSub_Category
       End Get   
    End Property 
   ''' <summary>
   ''' Compare with Reg_Price_NR to see a price edit since the last accept. When both are Nothing,
   ''' there was no price before or after.
   ''' </summary>
   Public ReadOnly Property OriginalReg_Price_NR As Nullable(Of Decimal) 
      Get
         Return m_OrgReg_Price_NR
       End Get   
    End Property 
   Public ReadOnly Property OriginalAmnt_NR As Nullable(Of Decimal) 
      Get
         Return m_OrgAmnt_NR
       End Get   
    End Property 
   Public ReadOnly Property OriginalPriceChange_DT As Nullable(Of Date) 
      Get
         Return m_OrgPriceChange_DT
       End Get   
    End Property 
   Public ReadOnly Property OriginalPriceEnd_DT As Nullable(Of Date) 
      Get
         Return m_OrgPriceEnd_DT
       End Get   
    End Property 
   Public ReadOnly Property OriginalMix_Name_TX As String 
      Get
         Return m_OrgMix_Name_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalUPC As String 
      Get
         Return m_OrgUPC
       End Get   
    End Property 
   Public ReadOnly Property OriginalPLU As String 
      Get
         Return m_OrgPLU
       End Get   
    End Property 
   Public ReadOnly Property OriginalAutoSku As String 
      Get
         Return m_OrgAutoSku
       End Get   
    End Property 
   Public ReadOnly Property OriginalRef_Custom_ID As Nullable(Of Decimal) 
      Get
         Return m_OrgRef_Custom_ID
       End Get   
    End Property 
   Public ReadOnly Property OriginalCustom As String 
      Get
         Return m_OrgCustom
       End Get   
    End Property 
   Public ReadOnly Property OriginalUnit_Name_TX As String 
      Get
         Return m_OrgUnit_Name_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalMfg_Type_Name_TX As String 
      Get
         Return m_OrgMfg_Type_Name_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalMfg_Type_CD As Nullable(Of Decimal) 
      Get
         Return m_OrgMfg_Type_CD
       End Get   
    End Property 
   Public ReadOnly Property OriginalDeposit_Item_ID As Nullable(Of Decimal) 
      Get
         Return m_OrgDeposit_Item_ID
       End Get   
    End Property 
   Public ReadOnly Property OriginalTax1_ID As Nullable(Of Decimal) 
      Get
         Return m_OrgTax1_ID
       End Get   
    End Property 
   Public ReadOnly Property OriginalTax2_ID As Nullable(Of Decimal) 
      Get
         Return m_OrgTax2_ID
       End Get   
    End Property 
   Public ReadOnly Property OriginalTax3_ID As Nullable(Of Decimal) 
      Get
         Return m_OrgTax3_ID
       End Get   
    End Property 
   Public ReadOnly Property OriginalDeposit_Item_Name_TX As String 
      Get
         Return m_OrgDeposit_Item_Name_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalInventory_Qty_NR As Nullable(Of Decimal) 
      Get
         Return m_OrgInventory_Qty_NR
       End Get   
    End Property 
   Public ReadOnly Property OriginalAverage_Margin_Cost_NR As Nullable(Of Decimal) 
      Get
         Return m_OrgAverage_Margin_Cost_NR
       End Get   
    End Property 
   Public ReadOnly Property OriginalCatalog_Margin_Cost_NR As Nullable(Of Decimal) 
      Get
         Return m_OrgCatalog_Margin_Cost_NR
       End Get   
    End Property 
   Public ReadOnly Property OriginalDiscontinued_YN As String 
      Get
         Return m_OrgDiscontinued_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalTransmitToScale_YN As String 
      Get
         Return m_OrgTransmitToScale_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalCalculateQtyFromPrice_YN As String 
      Get
         Return m_OrgCalculateQtyFromPrice_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalSendSpecialPrices_YN As String 
      Get
         Return m_OrgSendSpecialPrices_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalPLU_TX As String 
      Get
         Return m_OrgPLU_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalOverride_Desc_YN As String 
      Get
         Return m_OrgOverride_Desc_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalScale_Desc_TX As String 
      Get
         Return m_OrgScale_Desc_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalWrapped_Tare_Wght_NR As Nullable(Of Decimal) 
      Get
         Return m_OrgWrapped_Tare_Wght_NR
       End Get   
    End Property 
   Public ReadOnly Property OriginalUnwrapped_Tare_Wght_NR As Nullable(Of Decimal) 
      Get
         Return m_OrgUnwrapped_Tare_Wght_NR
       End Get   
    End Property 
   Public ReadOnly Property OriginalIngredients_TX As String 
      Get
         Return m_OrgIngredients_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalIngredients_ID As Nullable(Of Decimal) 
      Get
         Return m_OrgIngredients_ID
       End Get   
    End Property 
   Public ReadOnly Property OriginalShelf_Life_TX As String 
      Get
         Return m_OrgShelf_Life_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalProduct_Life_TX As String 
      Get
         Return m_OrgProduct_Life_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalDept_Num_ID As Nullable(Of Decimal) 
      Get
         Return m_OrgDept_Num_ID
       End Get   
    End Property 
   Public ReadOnly Property OriginalTarget_Margin_NR As Nullable(Of Decimal) 
      Get
         Return m_OrgTarget_Margin_NR
       End Get   
    End Property 
   Public ReadOnly Property OriginalStore_Ingredients_TX As String 
      Get
         Return m_OrgStore_Ingredients_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalStore_Name_TX As String 
      Get
         Return m_OrgStore_Name_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalNo_Name_Overwrite_YN As String 
      Get
         Return m_OrgNo_Name_Overwrite_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalNo_Ingredients_Overwrite_YN As String 
      Get
         Return m_OrgNo_Ingredients_Overwrite_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalLabel_Format_TX As String 
      Get
         Return m_OrgLabel_Format_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalForce_Tare_YN As String 
      Get
         Return m_OrgForce_Tare_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalProduct_Group_TX As String 
      Get
         Return m_OrgProduct_Group_TX
       End Get   
    End Property 
   Public ReadOnly Property OriginalUpdate_Base_Case_Costs_YN As String 
      Get
         Return m_OrgUpdate_Base_Case_Costs_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalAuto_Update_Cost_YN As String 
      Get
         Return m_OrgAuto_Update_Cost_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalWeb_Item_YN As String 
      Get
         Return m_OrgWeb_Item_YN
       End Get   
    End Property 
   Public ReadOnly Property OriginalRef_Web_Category_ID As Nullable(Of Decimal) 
      Get
         Return m_OrgRef_Web_Category_ID
       End Get   
    End Property 
   Public ReadOnly Property OriginalPrompt_For_Description_YN As String 
      Get
         ' Every Original* property reads only its own Org field, so none of them reflects an edit
         ' made since the last accept. Comparing each one with its current property is how pending
         ' edits can be listed field by field.
         Return m_OrgPrompt_For_Description_YN
       End Get   
    End Property 

   ''' <summary>
   ''' Read through the Item_ID getter, so the key always follows the current value and not
   ''' OriginalItem_ID. After Item_ID is edited on an accepted item and before the next
   ''' AcceptChanges, PkId and OriginalItem_ID can disagree.
   ''' </summary>
   Public Overrides ReadOnly Property PkId() As Object
      Get
         ' Boxing an empty Nullable(Of Decimal) yields Nothing. An item without an Item_ID
         ' therefore reports Nothing as its key, not a boxed number, and callers must check for
         ' Nothing before using it.
         Return Me.Item_ID 
      End Get
   End Property 

   ''' <summary>
   ''' Loads and accepts, so the dto values become the Original* baseline.
   ''' </summary>
   Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoTabletItem)
      ' Passing True means a plain load both loads and accepts. A caller that wants the loaded
      ' values treated as pending edits against the old baseline has to use the two-argument
      ' overload with False.
      LoadDataFromDto(dto, True)
   End Sub   

   ''' <summary>
   ''' With Accept set to False, the loaded values count as edits against the old baseline, and the
   ''' Original* properties still report what was there before the load. With True, the dto values
   ''' become the baseline.
   ''' </summary>
   Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoTabletItem, ByVal Accept As Boolean)
      ' Every assignment below goes through a property setter, not a field. Change notices are
      ' raised between StartDataLoad and EndDataLoad, and the null-versus-empty and equal-value
      ' rules of the setters apply. A dto of Nothing throws at the first member read, after
      ' StartDataLoad has run. EndDataLoad is not reached on that path, nor when a setter throws
      ' part way through, and the item is then left partly loaded.
      StartDataLoad()
      ' Stored before any dto member is read. When dto is Nothing this line still runs, so a
      ' failed load leaves m_Dto holding Nothing.
      m_Dto = dto
      ' DtoGUID goes through a plain setter and raises no notice; IsDeleted is handled by the base
      ' class.
      Me.DtoGUID =    dto.DtoGUID     
      ' GetDto sends IsDeleted back the same way, so a deletion mark survives a round trip through
      ' the dto.
      Me.IsDeleted =  dto.IsDeleted   
      ' A dto Item_ID equal in value to the current one leaves the field and its scale untouched
      ' and raises no notice, so PkId keeps its earlier value.
      Me.Item_ID =  dto.Item_ID 
      ' Because of the null-versus-empty rule, a string property that holds Nothing stays Nothing
      ' when the dto carries "", and one that holds "" stays "" when the dto carries Nothing. A
      ' load does not always reproduce the dto's exact text.
      Me.Name_TX =  dto.Name_TX 
      Me.Desc_TX =  dto.Desc_TX 
      ' A dto Dept_ID of Nothing clears a stored one and raises a notice. A load is therefore not
      ' a merge: every property is overwritten except where the setter's equal-value or
      ' null-versus-empty rule keeps the old value.
      Me.Dept_ID =  dto.Dept_ID 
      Me.Category_ID =  dto.Category_ID 
      Me.Sub_Category_ID =  dto.Sub_Category_ID 
      Me.Style_TX =  dto.Style_TX 
      Me.Size_TX =  dto.Size_TX 
      Me.Ref_Unit_CD =  dto.Ref_Unit_CD 
      Me.Color_ID =  dto.Color_ID 
      Me.Mfg_ID =  dto.Mfg_ID 
      Me.Vendor_Name_TX =  dto.Vendor_Name_TX 
      Me.Ref_Item_CD =  dto.Ref_Item_CD 
      Me.Image_Url_TX =  dto.Image_Url_TX 
      Me.Tax_YN =  dto.Tax_YN 
      Me.Fract_YN =  dto.Fract_YN 
      Me.Prompt_For_Price_YN =  dto.Prompt_For_Price_YN 
      Me.POS_Discountable_YN =  dto.POS_Discountable_YN 
      Me.Variable_Weight_YN =  dto.Variable_Weight_YN 
      Me.Food_Stamps_YN =  dto.Food_Stamps_YN 
      Me.Rain_Check_YN =  dto.Rain_Check_YN 
      Me.Creat_BY =  dto.Creat_BY 
      ' A dto date with the same ticks as the stored one but a different Kind is ignored, so after
      ' the load Creat_DT can carry a Kind the dto did not send.
      Me.Creat_DT =  dto.Creat_DT 
      Me.Mod_BY =  dto.Mod_BY 
      Me.Mod_DT =  dto.Mod_DT 
      Me.Activ_YN =  dto.Activ_YN 
      Me.UPC_TX =  dto.UPC_TX 
      Me.Color =  dto.Color 
      Me.ItemType =  dto.ItemType 
      Me.Dept =  dto.Dept 
      Me.Category =  dto.Category 
      Me.Sub_Category =  dto.Sub_Category 
      ' Trace: the item holds 5.0 and the dto carries 5.00. The setter sees equal numbers and
      ' keeps 5.0, so a later GetDto sends 5.0, not the 5.00 that was loaded.
      Me.Reg_Price_NR =  dto.Reg_Price_NR 
      Me.Amnt_NR =  dto.Amnt_NR 
      Me.PriceChange_DT =  dto.PriceChange_DT 
      Me.PriceEnd_DT =  dto.PriceEnd_DT 
      Me.Mix_Name_TX =  dto.Mix_Name_TX 
      Me.UPC =  dto.UPC 
      Me.PLU =  dto.PLU 
      Me.AutoSku =  dto.AutoSku 
      Me.Ref_Custom_ID =  dto.Ref_Custom_ID 
      Me.Custom =  dto.Custom 
      Me.Unit_Name_TX =  dto.Unit_Name_TX 
      Me.Mfg_Type_Name_TX =  dto.Mfg_Type_Name_TX 
      Me.Mfg_Type_CD =  dto.Mfg_Type_CD 
      Me.Deposit_Item_ID =  dto.Deposit_Item_ID 
      ' Each tax slot is loaded on its own line. A dto with Tax1_ID Nothing and Tax2_ID set leaves
      ' the same gap in the item, and nothing moves the second value into the first slot.
      Me.Tax1_ID =  dto.Tax1_ID 
      Me.Tax2_ID =  dto.Tax2_ID 
      Me.Tax3_ID =  dto.Tax3_ID 
      Me.Deposit_Item_Name_TX =  dto.Deposit_Item_Name_TX 
      ' A negative quantity in the dto is stored like any other, because the setter makes no range
      ' check. With Accept set to True it also becomes the baseline.
      Me.Inventory_Qty_NR =  dto.Inventory_Qty_NR 
      Me.Average_Margin_Cost_NR =  dto.Average_Margin_Cost_NR 
      Me.Catalog_Margin_Cost_NR =  dto.Catalog_Margin_Cost_NR 
      Me.Discontinued_YN =  dto.Discontinued_YN 
      Me.TransmitToScale_YN =  dto.TransmitToScale_YN 
      Me.CalculateQtyFromPrice_YN =  dto.CalculateQtyFromPrice_YN 
      Me.SendSpecialPrices_YN =  dto.SendSpecialPrices_YN 
      Me.PLU_TX =  dto.PLU_TX 
      Me.Override_Desc_YN =  dto.Override_Desc_YN 
      Me.Scale_Desc_TX =  dto.Scale_Desc_TX 
      Me.Wrapped_Tare_Wght_NR =  dto.Wrapped_Tare_Wght_NR 
      Me.Unwrapped_Tare_Wght_NR =  dto.Unwrapped_Tare_Wght_NR 
      Me.Ingredients_TX =  dto.Ingredients_TX 
      Me.Ingredients_ID =  dto.Ingredients_ID 
      Me.Shelf_Life_TX =  dto.Shelf_Life_TX 
      Me.Product_Life_TX =  dto.Product_Life_TX 
      Me.Dept_Num_ID =  dto.Dept_Num_ID 
      Me.Target_Margin_NR =  dto.Target_Margin_NR 
      Me.Store_Ingredients_TX =  dto.Store_Ingredients_TX 
      Me.Store_Name_TX =  dto.Store_Name_TX 
      ' Loaded after Name_TX, so whatever this flag holds, it has no bearing on whether the
      ' Name_TX line above was written.
      Me.No_Name_Overwrite_YN =  dto.No_Name_Overwrite_YN 
      Me.No_Ingredients_Overwrite_YN =  dto.No_Ingredients_Overwrite_YN 
      Me.Label_Format_TX =  dto.Label_Format_TX 
      Me.Force_Tare_YN =  dto.Force_Tare_YN 
      Me.Product_Group_TX =  dto.Product_Group_TX 
      Me.Update_Base_Case_Costs_YN =  dto.Update_Base_Case_Costs_YN 
      Me.Auto_Update_Cost_YN =  dto.Auto_Update_Cost_YN 
      Me.Web_Item_YN =  dto.Web_Item_YN 
      Me.Ref_Web_Category_ID =  dto.Ref_Web_Category_ID 
      ' Last property loaded. Properties are written one at a time in this order, so while any
      ' earlier setter runs, the later properties still hold their pre-load values.
      Me.Prompt_For_Description_YN =  dto.Prompt_For_Description_YN 
      ' Reached only when every line above has returned. With Accept set to True, the
      ' AcceptChanges that follows therefore always sees a complete load.
      EndDataLoad()
      ' Runs after EndDataLoad, so the baseline is taken from the fully loaded values and not from
      ' a half-filled item.
      If Accept Then AcceptChanges()
      ' Child dtos are loaded after this item is accepted, and they are loaded whether or not
      ' Accept is set.
      LoadDataInChildDtos() 
   End Sub 

   ''' <summary>
   ''' Only m_Dto is written by the lines below. The data fields, the Old and Org sets and
   ''' ParentList are read and left as they are.
   ''' </summary>
   Public Function GetDto() As PosCommon.dtoTabletItem 
      ' A new dto is built on every call. Dtos handed out by earlier calls do not see later edits,
      ' and m_Dto no longer refers to the dto from the last load.
      m_Dto = New PosCommon.dtoTabletItem()
      ' Sends back the GUID from the last load or the last DtoGUID assignment. A clone or an item
      ' built by the field constructor sends whatever its own DtoGUID holds, since neither of them
      ' copies one in.
      m_Dto.DtoGUID = Me.DtoGUID 
      ' This flag is copied whatever the insert and change flags below turn out to be; the If that
      ' follows does not look at it.
      m_Dto.IsDeleted = Me.IsDeleted  
      ' IsInserted takes precedence. An inserted item that also has edits goes out with IsInserted
      ' True and HasChanges left at the dto's default. Neither flag is ever set to False here;
      ' each keeps the value a new dto starts with unless this code sets it to True.
      If Me.IsInserted Then 
         m_Dto.IsInserted = True 
      ElseIf Me.HasChanges Then 
         ' Reached only when IsInserted is False. For an item that is neither inserted nor
         ' changed, both dto flags keep the values a new dto starts with.
         m_Dto.HasChanges = True 
      End If             
      ' Values are read through the getters, so a Nothing string goes out as Nothing and an empty
      ' one as empty. The Old and Org sets are not sent.
      m_Dto.Item_ID = Me.Item_ID 
      ' An item with no key sends Nothing here, alongside whatever the insert flag above says.
      m_Dto.Name_TX = Me.Name_TX 
      m_Dto.Desc_TX = Me.Desc_TX 
      m_Dto.Dept_ID = Me.Dept_ID 
      m_Dto.Category_ID = Me.Category_ID 
      m_Dto.Sub_Category_ID = Me.Sub_Category_ID 
      m_Dto.Style_TX = Me.Style_TX 
      m_Dto.Size_TX = Me.Size_TX 
      m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD 
      m_Dto.Color_ID = Me.Color_ID 
      m_Dto.Mfg_ID = Me.Mfg_ID 
      m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX 
      m_Dto.Ref_Item_CD = Me.Ref_Item_CD 
      m_Dto.Image_Url_TX = Me.Image_Url_TX 
      m_Dto.Tax_YN = Me.Tax_YN 
      m_Dto.Fract_YN = Me.Fract_YN 
      m_Dto.Prompt_For_Price_YN = Me.Prompt_For_Price_YN 
      m_Dto.POS_Discountable_YN = Me.POS_Discountable_YN 
      m_Dto.Variable_Weight_YN = Me.Variable_Weight_YN 
      m_Dto.Food_Stamps_YN = Me.Food_Stamps_YN 
      m_Dto.Rain_Check_YN = Me.Rain_Check_YN 
      m_Dto.Creat_BY = Me.Creat_BY 
      ' Sent with its Kind unchanged; no conversion to UTC or local time is made before the value
      ' leaves the item.
      m_Dto.Creat_DT = Me.Creat_DT 
      m_Dto.Mod_BY = Me.Mod_BY 
      m_Dto.Mod_DT = Me.Mod_DT 
      m_Dto.Activ_YN = Me.Activ_YN 
      m_Dto.UPC_TX = Me.UPC_TX 
      m_Dto.Color = Me.Color 
      m_Dto.ItemType = Me.ItemType 
      m_Dto.Dept = Me.Dept 
      m_Dto.Category = Me.Category 
      m_Dto.Sub_Category = Me.Sub_Category 
      ' The price goes out with the scale it was stored with. That can differ from the last value
      ' a caller assigned, when that value was equal in number and so ignored by the setter.
      m_Dto.Reg_Price_NR = Me.Reg_Price_NR 
      m_Dto.Amnt_NR = Me.Amnt_NR 
      m_Dto.PriceChange_DT = Me.PriceChange_DT 
      m_Dto.PriceEnd_DT = Me.PriceEnd_DT 
      m_Dto.Mix_Name_TX = Me.Mix_Name_TX 
      m_Dto.UPC = Me.UPC 
      m_Dto.PLU = Me.PLU 
      m_Dto.AutoSku = Me.AutoSku 
      m_Dto.Ref_Custom_ID = Me.Ref_Custom_ID 
      m_Dto.Custom = Me.Custom 
      m_Dto.Unit_Name_TX = Me.Unit_Name_TX 
      m_Dto.Mfg_Type_Name_TX = Me.Mfg_Type_Name_TX 
      m_Dto.Mfg_Type_CD = Me.Mfg_Type_CD 
      m_Dto.Deposit_Item_ID = Me.Deposit_Item_ID 
      m_Dto.Tax1_ID = Me.Tax1_ID 
      m_Dto.Tax2_ID = Me.Tax2_ID 
      m_Dto.Tax3_ID = Me.Tax3_ID 
      m_Dto.Deposit_Item_Name_TX = Me.Deposit_Item_Name_TX 
      m_Dto.Inventory_Qty_NR = Me.Inventory_Qty_NR 
      m_Dto.Average_Margin_Cost_NR = Me.Average_Margin_Cost_NR 
      m_Dto.Catalog_Margin_Cost_NR = Me.Catalog_Margin_Cost_NR 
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
      m_Dto.Target_Margin_NR = Me.Target_Margin_NR 
      m_Dto.Store_Ingredients_TX = Me.Store_Ingredients_TX 
      m_Dto.Store_Name_TX = Me.Store_Name_TX 
      m_Dto.No_Name_Overwrite_YN = Me.No_Name_Overwrite_YN 
      m_Dto.No_Ingredients_Overwrite_YN = Me.No_Ingredients_Overwrite_YN 
      m_Dto.Label_Format_TX = Me.Label_Format_TX 
      m_Dto.Force_Tare_YN = Me.Force_Tare_YN 
      m_Dto.Product_Group_TX = Me.Product_Group_TX 
      m_Dto.Update_Base_Case_Costs_YN = Me.Update_Base_Case_Costs_YN 
      m_Dto.Auto_Update_Cost_YN = Me.Auto_Update_Cost_YN 
      m_Dto.Web_Item_YN = Me.Web_Item_YN 
      m_Dto.Ref_Web_Category_ID = Me.Ref_Web_Category_ID 
      ' Fields go out in declaration order, but the dto is returned only once finished, so the
      ' order matters to nothing outside this method.
      m_Dto.Prompt_For_Description_YN = Me.Prompt_For_Description_YN 
      ' m_Dto already holds the new dto when this runs, and it is returned only after the child
      ' dtos have been handled.
      Me.GetChildDtos()
      
      Return m_Dto 
   End Function 

   ''' <summary>
   ''' Builds the copy through the setters of a freshly constructed item, so LoadNew runs first and
   ''' each assignment may raise a notice on the copy. DtoGUID, IsDeleted, ParentList and the Old
   ''' and Org sets are not copied. The copy's Original* properties reflect its own state, and
   ''' CancelEdit on the copy cannot remove it from the source's list. Under the null-versus-empty
   ''' rule, a source value of "" is not written over a Nothing in the new item.
   ''' </summary>
   Public Function GetClone() As TabletItem   
      ' The copy starts from the parameterless constructor, so it is not in any list and has no
      ' DtoGUID of its own.
      Return New TabletItem() With { _
        .Item_ID=Me.Item_ID , _ 
        .Name_TX=Me.Name_TX , _ 
        .Desc_TX=Me.Desc_TX , _ 
        .Dept_ID=Me.Dept_ID , _ 
        .Category_ID=Me.Category_ID , _ 
        .Sub_Category_ID=Me.Sub_Category_ID , _ 
        .Style_TX=Me.Style_TX , _ 
        .Size_TX=Me.Size_TX , _ 
        .Ref_Unit_CD=Me.Ref_Unit_CD , _ 
        .Color_ID=Me.Color_ID , _ 
        .Mfg_ID=Me.Mfg_ID , _ 
        .Vendor_Name_TX=Me.Vendor_Name_TX , _ 
        .Ref_Item_CD=Me.Ref_Item_CD , _ 
        .Image_Url_TX=Me.Image_Url_TX , _ 
        .Tax_YN=Me.Tax_YN , _ 
        .Fract_YN=Me.Fract_YN , _ 
        .Prompt_For_Price_YN=Me.Prompt_For_Price_YN , _ 
        .POS_Discountable_YN=Me.POS_Discountable_YN , _ 
        .Variable_Weight_YN=Me.Variable_Weight_YN , _ 
        .Food_Stamps_YN=Me.Food_Stamps_YN , _ 
        .Rain_Check_YN=Me.Rain_Check_YN , _ 
        .Creat_BY=Me.Creat_BY , _ 
        .Creat_DT=Me.Creat_DT , _ 
        .Mod_BY=Me.Mod_BY , _ 
        .Mod_DT=Me.Mod_DT , _ 
        .Activ_YN=Me.Activ_YN , _ 
        .UPC_TX=Me.UPC_TX , _ 
        .Color=Me.Color , _ 
        .ItemType=Me.ItemType , _ 
        .Dept=Me.Dept , _ 
        .Category=Me.Category , _ 
        .Sub_Category=Me.Sub_Category , _ 
        .Reg_Price_NR=Me.Reg_Price_NR , _ 
        .Amnt_NR=Me.Amnt_NR , _ 
        .PriceChange_DT=Me.PriceChange_DT , _ 
        .PriceEnd_DT=Me.PriceEnd_DT , _ 
        .Mix_Name_TX=Me.Mix_Name_TX , _ 
        .UPC=Me.UPC , _ 
        .PLU=Me.PLU , _ 
        .AutoSku=Me.AutoSku , _ 
        .Ref_Custom_ID=Me.Ref_Custom_ID , _ 
        .Custom=Me.Custom , _ 
        .Unit_Name_TX=Me.Unit_Name_TX , _ 
        .Mfg_Type_Name_TX=Me.Mfg_Type_Name_TX , _ 
        .Mfg_Type_CD=Me.Mfg_Type_CD , _ 
        .Deposit_Item_ID=Me.Deposit_Item_ID , _ 
        .Tax1_ID=Me.Tax1_ID , _ 
        .Tax2_ID=Me.Tax2_ID , _ 
        .Tax3_ID=Me.Tax3_ID , _ 
        .Deposit_Item_Name_TX=Me.Deposit_Item_Name_TX , _ 
        .Inventory_Qty_NR=Me.Inventory_Qty_NR , _ 
        .Average_Margin_Cost_NR=Me.Average_Margin_Cost_NR , _ 
        .Catalog_Margin_Cost_NR=Me.Catalog_Margin_Cost_NR , _ 
        .Discontinued_YN=Me.Discontinued_YN , _ 
        .TransmitToScale_YN=Me.TransmitToScale_YN , _ 
        .CalculateQtyFromPrice_YN=Me.CalculateQtyFromPrice_YN , _ 
        .SendSpecialPrices_YN=Me.SendSpecialPrices_YN , _ 
        .PLU_TX=Me.PLU_TX , _ 
        .Override_Desc_YN=Me.Override_Desc_YN , _ 
        .Scale_Desc_TX=Me.Scale_Desc_TX , _ 
        .Wrapped_Tare_Wght_NR=Me.Wrapped_Tare_Wght_NR , _ 
        .Unwrapped_Tare_Wght_NR=Me.Unwrapped_Tare_Wght_NR , _ 
        .Ingredients_TX=Me.Ingredients_TX , _ 
        .Ingredients_ID=Me.Ingredients_ID , _ 
        .Shelf_Life_TX=Me.Shelf_Life_TX , _ 
        .Product_Life_TX=Me.Product_Life_TX , _ 
        .Dept_Num_ID=Me.Dept_Num_ID , _ 
        .Target_Margin_NR=Me.Target_Margin_NR , _ 
        .Store_Ingredients_TX=Me.Store_Ingredients_TX , _ 
        .Store_Name_TX=Me.Store_Name_TX , _ 
        .No_Name_Overwrite_YN=Me.No_Name_Overwrite_YN , _ 
        .No_Ingredients_Overwrite_YN=Me.No_Ingredients_Overwrite_YN , _ 
        .Label_Format_TX=Me.Label_Format_TX , _ 
        .Force_Tare_YN=Me.Force_Tare_YN , _ 
        .Product_Group_TX=Me.Product_Group_TX , _ 
        .Update_Base_Case_Costs_YN=Me.Update_Base_Case_Costs_YN , _ 
        .Auto_Update_Cost_YN=Me.Auto_Update_Cost_YN , _ 
        .Web_Item_YN=Me.Web_Item_YN , _ 
        .Ref_Web_Category_ID=Me.Ref_Web_Category_ID , _ 
        .Prompt_For_Description_YN=Me.Prompt_For_Description_YN  _ 
      } 
   End Function 
#End Region 

End Class 
