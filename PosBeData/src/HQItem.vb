Imports PosCommon
Imports GalriVik
''' <summary>
''' Editable record for one head-office item. Every data column exists three times: the current
''' value (m_X), an edit snapshot (m_OldX) that BeginEdit fills and CancelEdit copies back, and an
''' original value (m_OrgX) that AcceptChanges sets and the OriginalX properties expose. Adding or
''' removing a column means changing every list below together: the three field blocks, the long
''' constructor, AcceptChanges, BeginEdit, CancelEdit, the column property and its Original
''' property, LoadDataFromDto, GetDto and GetClone. A column left out of any one of them is silently
''' lost on that path, for example not sent in the transfer object or not rolled back on cancel.
''' </summary>
Public Class HQItem
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity used when exchanging data with transfer objects. It is not part of the Old or Org
    ''' snapshots, so CancelEdit does not roll it back and AcceptChanges does not record it.
    ''' GetClone gives the copy a fresh Guid instead of this one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the transfer object last loaded by LoadDataFromDto or last built by GetDto. Each
    ''' GetDto call replaces it with a new instance.
    ''' </summary>
    Private m_Dto As dtoHQItem
    ''' <summary>
    ''' Current values. The property setters write these and raise change notification. The long
    ''' constructor and CancelEdit write them directly, without notification.
    ''' </summary>
    Private m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Readers of Name_TX and the other text columns should test for empty with
    ''' String.IsNullOrEmpty, not by comparing with Nothing or with "" alone. Which empty form a
    ''' field holds depends on the path that last wrote it. The long constructor and CancelEdit keep
    ''' "" as given. A setter keeps whichever empty form was already there. GetClone turns "" into
    ''' Nothing.
    ''' </summary>
    Private m_Name_TX As String
    ''' <summary>
    ''' Because this is nullable, a margin of zero and no margin at all are separate states.
    ''' HasValue False means no margin was given. A stored 0 is a real value: GetDto sends it, and
    ''' the setter treats a move between 0 and Nothing as a change.
    ''' </summary>
    Private m_Target_Margin_NR As System.Nullable(Of Decimal)
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' A missing timestamp is held as Nothing, not as a sentinel date. GetDto and GetClone pass
    ''' that Nothing on unchanged, and nothing in this class fills it with the current time.
    ''' </summary>
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' LoadDefaults writes "Y" here through the property. The long constructor copies whatever it
    ''' is given, so an item built that way can hold Nothing, "" or any other text here, with no
    ''' fallback to "Y".
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Serving_Size_Name_TX As String
    Private m_Serving_Size_Per_Container_TX As String
    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Ref_Custom_ID As System.Nullable(Of Decimal)
    Private m_Tax_YN As String
    ''' <summary>
    ''' First of six parallel tax slots. No array sits behind them: each slot is copied,
    ''' snapshotted, restored, loaded and sent on its own line in every list. All six have to be
    ''' handled as separate columns whenever one is added, renamed or removed.
    ''' </summary>
    Private m_Tax1_ID As System.Nullable(Of Decimal)
    Private m_Tax2_ID As System.Nullable(Of Decimal)
    Private m_Tax3_ID As System.Nullable(Of Decimal)
    Private m_Tax4_ID As System.Nullable(Of Decimal)
    Private m_Tax5_ID As System.Nullable(Of Decimal)
    Private m_Tax6_ID As System.Nullable(Of Decimal)
    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    Private m_Deposit_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' This is the only column LoadDefaults fills with a code rather than "Y" or "N". Items built
    ''' by the long constructor skip LoadDefaults and keep whatever code they were given, Nothing
    ''' included.
    ''' </summary>
    Private m_Ref_Item_CD As String
    Private m_Fract_YN As String
    Private m_Color_ID As System.Nullable(Of Decimal)
    Private m_Prompt_For_Description_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_Desc_TX As String
    Private m_Style_TX As String
    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
    Private m_Image_Url_TX As String
    Private m_Discontinued_YN As String
    Private m_PLU_TX As String
    Private m_Override_Desc_YN As String
    ''' <summary>
    ''' TransmitToScale_YDN has no field of its own. It derives its reading from this field each
    ''' time it is read and writes back only through the TransmitToScale_YN property, so this one
    ''' field is the storage for both views.
    ''' </summary>
    Private m_TransmitToScale_YN As String
    Private m_Scale_Desc_TX As String
    Private m_Wrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_Unwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_Force_Tare_YN As String
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Store_Ingredients_TX As String
    Private m_No_Name_Overwrite_YN As String
    Private m_No_Ingredients_Overwrite_YN As String
    Private m_Label_Format2_TX As String
    Private m_Label_Format_TX As String
    ''' <summary>
    ''' Stored as a decimal, so a size such as 10.5 keeps its fraction. Nothing in this class rounds
    ''' it to a whole number or limits its range before it is sent in the transfer object.
    ''' </summary>
    Private m_Desc_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_Ingredient_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_Update_Base_Case_Costs_YN As String
    Private m_Auto_Update_Cost_YN As String
    Private m_Web_Item_YN As String
    Private m_Serialize_YN As String
    Private m_Website_Title_TX As String
    Private m_Website_Handle_TX As String
    Private m_Shipping_Weight_NR As System.Nullable(Of Decimal)
    Private m_Ship_Length_NR As System.Nullable(Of Decimal)
    Private m_Ship_Height_NR As System.Nullable(Of Decimal)
    Private m_Ship_Width_NR As System.Nullable(Of Decimal)
    Private m_SEO_Desc_TX As String
    Private m_SEO_Title_TX As String
    Private m_Web_Desc_TX As String
    Private m_Depreciation_Item_YN As String
    Private m_Force_Shelf_Life_YN As String
    Private m_Force_Product_Life_YN As String
    Private m_DeleteFromScale_YN As String
    Private m_Dont_Send_Nutrifacts_YN As String
    ''' <summary>
    ''' Tracked like every other column, so CancelEdit rolls it back and AcceptChanges baselines it.
    ''' OldScaleDept is declared apart from this field and sits outside all of those copy lists.
    ''' </summary>
    Private m_Dept_Num_ID As System.Nullable(Of Decimal)
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    Private m_Store_Name_TX As String
    ''' <summary>
    ''' Last column. The fields, the long constructor parameters and every copy list in this class
    ''' follow the same column order. A missing or swapped line therefore shows up when the lists
    ''' are laid side by side.
    ''' </summary>
    Private m_UPC_TX As String
    ''' <summary>
    ''' Edit snapshot. BeginEdit fills it only when no edit is open, and CancelEdit copies it back.
    ''' Outside an edit these fields can still hold values from an earlier, finished edit.
    ''' </summary>
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The Old block mirrors the current block one for one. Unlike the Org block, no property
    ''' exposes it, and only BeginEdit and CancelEdit read or write it, so code outside the class
    ''' cannot use it to compare values.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldTarget_Margin_NR As System.Nullable(Of Decimal)
    Private m_OldIngredients_TX As String
    Private m_OldIngredients_ID As System.Nullable(Of Decimal)
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldServing_Size_Name_TX As String
    Private m_OldServing_Size_Per_Container_TX As String
    Private m_OldMfg_ID As System.Nullable(Of Decimal)
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Custom_ID As System.Nullable(Of Decimal)
    Private m_OldTax_YN As String
    Private m_OldTax1_ID As System.Nullable(Of Decimal)
    Private m_OldTax2_ID As System.Nullable(Of Decimal)
    Private m_OldTax3_ID As System.Nullable(Of Decimal)
    Private m_OldTax4_ID As System.Nullable(Of Decimal)
    Private m_OldTax5_ID As System.Nullable(Of Decimal)
    Private m_OldTax6_ID As System.Nullable(Of Decimal)
    Private m_OldSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OldDeposit_Item_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Item_CD As String
    Private m_OldFract_YN As String
    Private m_OldColor_ID As System.Nullable(Of Decimal)
    Private m_OldPrompt_For_Description_YN As String
    Private m_OldPrompt_For_Price_YN As String
    Private m_OldPOS_Discountable_YN As String
    Private m_OldVariable_Weight_YN As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldRain_Check_YN As String
    Private m_OldDesc_TX As String
    Private m_OldStyle_TX As String
    Private m_OldRef_Unit_CD As System.Nullable(Of Decimal)
    Private m_OldImage_Url_TX As String
    Private m_OldDiscontinued_YN As String
    Private m_OldPLU_TX As String
    Private m_OldOverride_Desc_YN As String
    ''' <summary>
    ''' Holds the raw code. Example: an edit in which the item is ticked from "N" to "A" and then
    ''' cancelled brings back "N", and TransmitToScale_YDN reads "N" again.
    ''' </summary>
    Private m_OldTransmitToScale_YN As String
    Private m_OldScale_Desc_TX As String
    Private m_OldWrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_OldUnwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_OldForce_Tare_YN As String
    Private m_OldShelf_Life_TX As String
    Private m_OldProduct_Life_TX As String
    Private m_OldStore_Ingredients_TX As String
    Private m_OldNo_Name_Overwrite_YN As String
    Private m_OldNo_Ingredients_Overwrite_YN As String
    Private m_OldLabel_Format2_TX As String
    Private m_OldLabel_Format_TX As String
    Private m_OldDesc_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_OldIngredient_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_OldUpdate_Base_Case_Costs_YN As String
    Private m_OldAuto_Update_Cost_YN As String
    Private m_OldWeb_Item_YN As String
    Private m_OldSerialize_YN As String
    Private m_OldWebsite_Title_TX As String
    Private m_OldWebsite_Handle_TX As String
    Private m_OldShipping_Weight_NR As System.Nullable(Of Decimal)
    Private m_OldShip_Length_NR As System.Nullable(Of Decimal)
    Private m_OldShip_Height_NR As System.Nullable(Of Decimal)
    Private m_OldShip_Width_NR As System.Nullable(Of Decimal)
    Private m_OldSEO_Desc_TX As String
    Private m_OldSEO_Title_TX As String
    Private m_OldWeb_Desc_TX As String
    Private m_OldDepreciation_Item_YN As String
    Private m_OldForce_Shelf_Life_YN As String
    Private m_OldForce_Product_Life_YN As String
    Private m_OldDeleteFromScale_YN As String
    Private m_OldDont_Send_Nutrifacts_YN As String
    Private m_OldDept_Num_ID As System.Nullable(Of Decimal)
    Private m_OldCalculateQtyFromPrice_YN As String
    Private m_OldSendSpecialPrices_YN As String
    Private m_OldStore_Name_TX As String
    ''' <summary>
    ''' Snapshot of the last column. A column whose Old field exists but is not filled in BeginEdit
    ''' would roll back to a stale value from an earlier edit, or to Nothing, rather than to its
    ''' value when this edit opened.
    ''' </summary>
    Private m_OldUPC_TX As String
    ''' <summary>
    ''' Values as of the last AcceptChanges, read through the OriginalX properties. In this class
    ''' only AcceptChanges writes them.
    ''' </summary>
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' All Org fields are Nothing until AcceptChanges first runs. Until then, every column that
    ''' holds a value reads as different from its Original property, even on an item that has never
    ''' been edited.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgTarget_Margin_NR As System.Nullable(Of Decimal)
    Private m_OrgIngredients_TX As String
    Private m_OrgIngredients_ID As System.Nullable(Of Decimal)
    Private m_OrgCreat_DT As System.Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgServing_Size_Name_TX As String
    Private m_OrgServing_Size_Per_Container_TX As String
    Private m_OrgMfg_ID As System.Nullable(Of Decimal)
    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Private m_OrgRef_Custom_ID As System.Nullable(Of Decimal)
    Private m_OrgTax_YN As String
    Private m_OrgTax1_ID As System.Nullable(Of Decimal)
    Private m_OrgTax2_ID As System.Nullable(Of Decimal)
    Private m_OrgTax3_ID As System.Nullable(Of Decimal)
    Private m_OrgTax4_ID As System.Nullable(Of Decimal)
    Private m_OrgTax5_ID As System.Nullable(Of Decimal)
    Private m_OrgTax6_ID As System.Nullable(Of Decimal)
    Private m_OrgSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OrgDeposit_Item_ID As System.Nullable(Of Decimal)
    Private m_OrgRef_Item_CD As String
    Private m_OrgFract_YN As String
    Private m_OrgColor_ID As System.Nullable(Of Decimal)
    Private m_OrgPrompt_For_Description_YN As String
    Private m_OrgPrompt_For_Price_YN As String
    Private m_OrgPOS_Discountable_YN As String
    Private m_OrgVariable_Weight_YN As String
    Private m_OrgFood_Stamps_YN As String
    Private m_OrgRain_Check_YN As String
    Private m_OrgDesc_TX As String
    Private m_OrgStyle_TX As String
    Private m_OrgRef_Unit_CD As System.Nullable(Of Decimal)
    Private m_OrgImage_Url_TX As String
    Private m_OrgDiscontinued_YN As String
    Private m_OrgPLU_TX As String
    Private m_OrgOverride_Desc_YN As String
    ''' <summary>
    ''' Comparing this with the current raw code shows whether the scale code moved since the last
    ''' accept. Example: Org "Y" with current "D" after an untick, or Org "N" with current "A" after
    ''' a tick.
    ''' </summary>
    Private m_OrgTransmitToScale_YN As String
    Private m_OrgScale_Desc_TX As String
    Private m_OrgWrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_OrgUnwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_OrgForce_Tare_YN As String
    Private m_OrgShelf_Life_TX As String
    Private m_OrgProduct_Life_TX As String
    Private m_OrgStore_Ingredients_TX As String
    Private m_OrgNo_Name_Overwrite_YN As String
    Private m_OrgNo_Ingredients_Overwrite_YN As String
    Private m_OrgLabel_Format2_TX As String
    Private m_OrgLabel_Format_TX As String
    Private m_OrgDesc_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_OrgIngredient_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_OrgUpdate_Base_Case_Costs_YN As String
    Private m_OrgAuto_Update_Cost_YN As String
    Private m_OrgWeb_Item_YN As String
    Private m_OrgSerialize_YN As String
    Private m_OrgWebsite_Title_TX As String
    Private m_OrgWebsite_Handle_TX As String
    Private m_OrgShipping_Weight_NR As System.Nullable(Of Decimal)
    Private m_OrgShip_Length_NR As System.Nullable(Of Decimal)
    Private m_OrgShip_Height_NR As System.Nullable(Of Decimal)
    Private m_OrgShip_Width_NR As System.Nullable(Of Decimal)
    Private m_OrgSEO_Desc_TX As String
    Private m_OrgSEO_Title_TX As String
    Private m_OrgWeb_Desc_TX As String
    Private m_OrgDepreciation_Item_YN As String
    Private m_OrgForce_Shelf_Life_YN As String
    Private m_OrgForce_Product_Life_YN As String
    Private m_OrgDeleteFromScale_YN As String
    Private m_OrgDont_Send_Nutrifacts_YN As String
    Private m_OrgDept_Num_ID As System.Nullable(Of Decimal)
    Private m_OrgCalculateQtyFromPrice_YN As String
    Private m_OrgSendSpecialPrices_YN As String
    Private m_OrgStore_Name_TX As String
    ''' <summary>
    ''' Last original. CancelEdit never touches the Org block, so rolling back an edit leaves the
    ''' originals as they were. In this class only AcceptChanges moves them.
    ''' </summary>
    Private m_OrgUPC_TX As String

    ''' <summary>
    ''' Defaults for a fresh item. Tax_YN, Fract_YN, POS_Discountable_YN and Activ_YN get "Y",
    ''' Ref_Item_CD gets its code, and every other flag listed gets "N". The values go through the
    ''' properties, so each one that differs from the current value raises a change notification,
    ''' and one that already matches is skipped. Columns not listed here keep whatever they held.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' Written first, through the property. While the field is still Nothing this write counts
        ' as a change and raises Ref_Item_CD. On an item that already holds the same code, the
        ' setter skips it and raises nothing.
        Ref_Item_CD = "NONINVEN"
        ' Only the overall tax flag gets a default here. Tax1_ID to Tax6_ID are left untouched, so
        ' after LoadDefaults an item can have Tax_YN "Y" while all six tax slots are still empty.
        Tax_YN = "Y"
        Fract_YN = "Y"
        ' The price and description prompts both default to "N", while Fract_YN above and
        ' POS_Discountable_YN below default to "Y". Each value is fixed in this list, and no
        ' setter derives one flag from another.
        Prompt_For_Price_YN = "N"
        POS_Discountable_YN = "Y"
        Variable_Weight_YN = "N"
        Food_Stamps_YN = "N"
        Rain_Check_YN = "N"
        ' Discontinued_YN "N" here and Activ_YN "Y" further down are set independently. Nothing in
        ' this class keeps the two flags consistent if a caller later sets them to contradicting
        ' values.
        Discontinued_YN = "N"
        ' Set through the raw property, so the item starts at plain "N". TransmitToScale_YDN then
        ' reads "N", and a first tick through it moves the code to "A".
        TransmitToScale_YN = "N"
        Override_Desc_YN = "N"
        No_Name_Overwrite_YN = "N"
        No_Ingredients_Overwrite_YN = "N"
        Force_Tare_YN = "N"
        ' Only the flag gets a default. The web text columns, such as Website_Title_TX,
        ' Website_Handle_TX and SEO_Title_TX, are not in this list and keep whatever they held
        ' before.
        Web_Item_YN = "N"
        Force_Tare_YN = "N"
        Prompt_For_Description_YN = "N"
        Depreciation_Item_YN = "N"
        ' The order of these writes does not change the end values, because no column setter reads
        ' another column. Each write that changes a value raises its own notification, in the
        ' order listed here.
        Activ_YN = "Y"
        Serialize_YN = "N"
        Force_Shelf_Life_YN = "N"
        Force_Product_Life_YN = "N"
        ' Last default. Update_Base_Case_Costs_YN, Auto_Update_Cost_YN, DeleteFromScale_YN,
        ' CalculateQtyFromPrice_YN and SendSpecialPrices_YN are not in this list. After
        ' LoadDefaults they still hold whatever they held before.
        Dont_Send_Nutrifacts_YN = "N"
    End Sub
    ''' <summary>
    ''' Two-state view of the four-state TransmitToScale_YN code, for a checkbox-style binding. The
    ''' stored code can be "N", "Y", "A" or "D", but this property only ever returns "Y" or "N".
    ''' </summary>
    Public Property TransmitToScale_YDN As String
        Get
            ' "Y" and "A" both read as ticked. "D", "N", Nothing and any other text read as
            ' unticked.
            If TransmitToScale_YN = "Y" Or TransmitToScale_YN = "A" Then
                ' Example: a stored "A" returns "Y" here, and so does a stored "Y". A binding to
                ' this view therefore shows a newly ticked item and one already at "Y" in the same
                ' way; only TransmitToScale_YN tells them apart.
                Return "Y"
            Else
                ' Reached for "N", "D", Nothing, "" and any other text. VB string equality treats
                ' Nothing and "" as the same value, so both take this branch along with any
                ' unknown code.
                Return "N"
            End If
        End Get
        Set(value As String)
            ' Transition table, keyed on the requested value and the stored code. Y on N gives A,
            ' Y on Y stays Y, Y on A stays A, Y on D gives Y, and N on A gives N. Every other
            ' pair, including N on Y, N on N and N on D, gives D. Example: a stored "N" that is
            ' ticked becomes "A", and unticking it again returns it to "N" rather than "D". A
            ' stored "Y" that is unticked becomes "D", and ticking it again returns it to "Y".
            If value = "Y" And TransmitToScale_YN = "N" Then
                ' Every branch writes through TransmitToScale_YN, so the change notification names
                ' TransmitToScale_YN and never TransmitToScale_YDN. A binding to this property is
                ' not told by this setter that its value moved.
                TransmitToScale_YN = "A"
            ElseIf value = "Y" And TransmitToScale_YN = "Y" Then
                ' Writes the same value back. The TransmitToScale_YN setter sees no change and
                ' raises no notification; the same happens for A on A below.
                TransmitToScale_YN = "Y"
            ElseIf value = "Y" And TransmitToScale_YN = "A" Then
                ' Repeated ticks keep "A". The first tick on "N" sets "A", and every later tick
                ' lands here and writes "A" back, which the TransmitToScale_YN setter ignores as
                ' unchanged.
                TransmitToScale_YN = "A"
            ElseIf value = "Y" And TransmitToScale_YN = "D" Then
                ' Re-ticking an item that was unticked from "Y" restores "Y", not "A". Example:
                ' "Y" unticked gives "D", and ticked again gives "Y", so the item ends with the
                ' code it started with.
                TransmitToScale_YN = "Y"
            ElseIf value = "N" And TransmitToScale_YN = "A" Then
                ' Unticking an "A" goes back to "N", not to "D". Example: "N" ticked gives "A",
                ' and unticked again gives "N", so a tick that is taken back leaves no trace in
                ' the stored code.
                TransmitToScale_YN = "N"
            Else
                ' Also catches a stored Nothing or "" and any requested value other than "Y" or
                ' "N". Example: with the code still Nothing, a tick finds no matching pair and
                ' stores "D", which the getter above then reads as "N".
                TransmitToScale_YN = "D"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain auto-property outside the change tracking. BeginEdit, CancelEdit, AcceptChanges,
    ''' LoadDataFromDto, GetDto and GetClone all ignore it, so its value survives a cancel and is
    ''' carried into neither a transfer object nor a clone.
    ''' </summary>
    Public Property OldScaleDept As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Only constructor that calls LoadNew; the long constructor below does not.
    ''' </summary>
    Public Sub New()
        ' GetClone builds its copy with New HQItem(), so LoadNew also runs for every clone, before
        ' the clone's DtoGUID and columns are set by the object initializer.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Builds an item from every column, passed by position in the same order as the field list.
    ''' Values go straight into the fields, so there is no change notification, no LoadNew and no
    ''' AcceptChanges. The Original properties therefore stay Nothing, and DtoGUID keeps its default
    ''' until it is set. Many neighbouring parameters share a type, for example Tax1_ID to Tax6_ID,
    ''' so two arguments passed in the wrong order still compile.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As System.Nullable(Of Decimal),
                   ByVal nName_TX As String,
                   ByVal nTarget_Margin_NR As System.Nullable(Of Decimal),
                   ByVal nIngredients_TX As String,
                   ByVal nIngredients_ID As System.Nullable(Of Decimal),
                   ByVal nCreat_DT As System.Nullable(Of DateTime),
                   ByVal nCreat_BY As String,
                   ByVal nMod_DT As System.Nullable(Of DateTime),
                   ByVal nMod_BY As String,
                   ByVal nActiv_YN As String,
                   ByVal nServing_Size_Name_TX As String,
                   ByVal nServing_Size_Per_Container_TX As String,
                   ByVal nMfg_ID As System.Nullable(Of Decimal),
                   ByVal nCategory_ID As System.Nullable(Of Decimal),
                   ByVal nRef_Custom_ID As System.Nullable(Of Decimal),
                   ByVal nTax_YN As String,
                   ByVal nTax1_ID As System.Nullable(Of Decimal),
                   ByVal nTax2_ID As System.Nullable(Of Decimal),
                   ByVal nTax3_ID As System.Nullable(Of Decimal),
                   ByVal nTax4_ID As System.Nullable(Of Decimal),
                   ByVal nTax5_ID As System.Nullable(Of Decimal),
                   ByVal nTax6_ID As System.Nullable(Of Decimal),
                   ByVal nSub_Category_ID As System.Nullable(Of Decimal),
                   ByVal nDeposit_Item_ID As System.Nullable(Of Decimal),
                   ByVal nRef_Item_CD As String,
                   ByVal nFract_YN As String,
                   ByVal nColor_ID As System.Nullable(Of Decimal),
                   ByVal nPrompt_For_Description_YN As String,
                   ByVal nPrompt_For_Price_YN As String,
                   ByVal nPOS_Discountable_YN As String,
                   ByVal nVariable_Weight_YN As String,
                   ByVal nFood_Stamps_YN As String,
                   ByVal nRain_Check_YN As String,
                   ByVal nDesc_TX As String,
                   ByVal nStyle_TX As String,
                   ByVal nRef_Unit_CD As System.Nullable(Of Decimal),
                   ByVal nImage_Url_TX As String,
                   ByVal nDiscontinued_YN As String,
                   ByVal nPLU_TX As String,
                   ByVal nOverride_Desc_YN As String,
                   ByVal nTransmitToScale_YN As String,
                   ByVal nScale_Desc_TX As String,
                   ByVal nWrapped_Tare_Wght_NR As System.Nullable(Of Decimal),
                   ByVal nUnwrapped_Tare_Wght_NR As System.Nullable(Of Decimal),
                   ByVal nForce_Tare_YN As String,
                   ByVal nShelf_Life_TX As String,
                   ByVal nProduct_Life_TX As String,
                   ByVal nStore_Ingredients_TX As String,
                   ByVal nNo_Name_Overwrite_YN As String,
                   ByVal nNo_Ingredients_Overwrite_YN As String,
                   ByVal nLabel_Format2_TX As String,
                   ByVal nLabel_Format_TX As String,
                   ByVal nDesc_Font_Size_NR As System.Nullable(Of Decimal),
                   ByVal nIngredient_Font_Size_NR As System.Nullable(Of Decimal),
                   ByVal nUpdate_Base_Case_Costs_YN As String,
                   ByVal nAuto_Update_Cost_YN As String,
                   ByVal nWeb_Item_YN As String,
                   ByVal nSerialize_YN As String,
                   ByVal nWebsite_Title_TX As String,
                   ByVal nWebsite_Handle_TX As String,
                   ByVal nShipping_Weight_NR As System.Nullable(Of Decimal),
                   ByVal nShip_Length_NR As System.Nullable(Of Decimal),
                   ByVal nShip_Height_NR As System.Nullable(Of Decimal),
                   ByVal nShip_Width_NR As System.Nullable(Of Decimal),
                   ByVal nSEO_Desc_TX As String,
                   ByVal nSEO_Title_TX As String,
                   ByVal nWeb_Desc_TX As String,
                   ByVal nDepreciation_Item_YN As String,
                   ByVal nForce_Shelf_Life_YN As String,
                   ByVal nForce_Product_Life_YN As String,
                   ByVal nDeleteFromScale_YN As String,
                   ByVal nDont_Send_Nutrifacts_YN As String,
                   ByVal nDept_Num_ID As System.Nullable(Of Decimal),
                   ByVal nCalculateQtyFromPrice_YN As String,
                   ByVal nSendSpecialPrices_YN As String,
                   ByVal nStore_Name_TX As String,
                   ByVal nUPC_TX As String)

        ' The key is stored as passed, Nothing included. With no LoadNew call on this path,
        ' nothing here marks the object as new or loaded, so it keeps whatever state the base
        ' class gives an object by default.
        m_Item_ID = nItem_ID
        ' Direct field writes keep "" as given, whereas the Name_TX setter would leave a Nothing
        ' field as Nothing when given "". The same holds for every text parameter here.
        m_Name_TX = nName_TX
        m_Target_Margin_NR = nTarget_Margin_NR
        m_Ingredients_TX = nIngredients_TX
        m_Ingredients_ID = nIngredients_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        ' Activ_YN gets no "Y" fallback on this path, because LoadDefaults does not run here. A
        ' Nothing passed in stays Nothing, and GetDto later sends it as Nothing.
        m_Activ_YN = nActiv_YN
        m_Serving_Size_Name_TX = nServing_Size_Name_TX
        m_Serving_Size_Per_Container_TX = nServing_Size_Per_Container_TX
        m_Mfg_ID = nMfg_ID
        m_Category_ID = nCategory_ID
        m_Ref_Custom_ID = nRef_Custom_ID
        m_Tax_YN = nTax_YN
        m_Tax1_ID = nTax1_ID
        m_Tax2_ID = nTax2_ID
        m_Tax3_ID = nTax3_ID
        m_Tax4_ID = nTax4_ID
        m_Tax5_ID = nTax5_ID
        m_Tax6_ID = nTax6_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Deposit_Item_ID = nDeposit_Item_ID
        ' Ref_Item_CD likewise keeps a Nothing argument as Nothing, instead of the code
        ' LoadDefaults would set. A caller that wants that code passes it explicitly.
        m_Ref_Item_CD = nRef_Item_CD
        m_Fract_YN = nFract_YN
        m_Color_ID = nColor_ID
        m_Prompt_For_Description_YN = nPrompt_For_Description_YN
        m_Prompt_For_Price_YN = nPrompt_For_Price_YN
        m_POS_Discountable_YN = nPOS_Discountable_YN
        m_Variable_Weight_YN = nVariable_Weight_YN
        m_Food_Stamps_YN = nFood_Stamps_YN
        m_Rain_Check_YN = nRain_Check_YN
        m_Desc_TX = nDesc_TX
        m_Style_TX = nStyle_TX
        ' Taken as a nullable decimal, the same type as the field and the dto column, so no
        ' parsing or conversion happens between caller, object and transfer object.
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Image_Url_TX = nImage_Url_TX
        m_Discontinued_YN = nDiscontinued_YN
        m_PLU_TX = nPLU_TX
        m_Override_Desc_YN = nOverride_Desc_YN
        ' The raw code is taken as given, including "A" or "D". It does not pass through
        ' TransmitToScale_YDN.
        m_TransmitToScale_YN = nTransmitToScale_YN
        m_Scale_Desc_TX = nScale_Desc_TX
        ' The tare weights are copied as given. Nothing checks that either one is positive, or how
        ' the wrapped value relates to the unwrapped one.
        m_Wrapped_Tare_Wght_NR = nWrapped_Tare_Wght_NR
        m_Unwrapped_Tare_Wght_NR = nUnwrapped_Tare_Wght_NR
        m_Force_Tare_YN = nForce_Tare_YN
        m_Shelf_Life_TX = nShelf_Life_TX
        m_Product_Life_TX = nProduct_Life_TX
        m_Store_Ingredients_TX = nStore_Ingredients_TX
        m_No_Name_Overwrite_YN = nNo_Name_Overwrite_YN
        m_No_Ingredients_Overwrite_YN = nNo_Ingredients_Overwrite_YN
        m_Label_Format2_TX = nLabel_Format2_TX
        m_Label_Format_TX = nLabel_Format_TX
        m_Desc_Font_Size_NR = nDesc_Font_Size_NR
        m_Ingredient_Font_Size_NR = nIngredient_Font_Size_NR
        m_Update_Base_Case_Costs_YN = nUpdate_Base_Case_Costs_YN
        m_Auto_Update_Cost_YN = nAuto_Update_Cost_YN
        m_Web_Item_YN = nWeb_Item_YN
        m_Serialize_YN = nSerialize_YN
        m_Website_Title_TX = nWebsite_Title_TX
        m_Website_Handle_TX = nWebsite_Handle_TX
        m_Shipping_Weight_NR = nShipping_Weight_NR
        m_Ship_Length_NR = nShip_Length_NR
        m_Ship_Height_NR = nShip_Height_NR
        m_Ship_Width_NR = nShip_Width_NR
        m_SEO_Desc_TX = nSEO_Desc_TX
        m_SEO_Title_TX = nSEO_Title_TX
        m_Web_Desc_TX = nWeb_Desc_TX
        m_Depreciation_Item_YN = nDepreciation_Item_YN
        m_Force_Shelf_Life_YN = nForce_Shelf_Life_YN
        m_Force_Product_Life_YN = nForce_Product_Life_YN
        m_DeleteFromScale_YN = nDeleteFromScale_YN
        m_Dont_Send_Nutrifacts_YN = nDont_Send_Nutrifacts_YN
        ' Dept_Num_ID is set from its parameter. OldScaleDept is not a parameter and keeps its
        ' default of Nothing on this path.
        m_Dept_Num_ID = nDept_Num_ID
        m_CalculateQtyFromPrice_YN = nCalculateQtyFromPrice_YN
        m_SendSpecialPrices_YN = nSendSpecialPrices_YN
        m_Store_Name_TX = nStore_Name_TX
        ' Last assignment. At this point the Old and Org fields are all still Nothing, so each
        ' column holding a value differs from its Original property until AcceptChanges runs.
        m_UPC_TX = nUPC_TX

    End Sub

    ''' <summary>
    ''' Collection that holds this item. CancelEdit removes an item that is still new from it.
    ''' Declared Friend, so code in the same assembly can set it without the property. It may be
    ''' Nothing, and CancelEdit checks for that.
    ''' </summary>
    Friend m_ParentList As HQItemCollection
    ''' <summary>
    ''' Thin wrapper over m_ParentList with no side effects. Assigning it neither adds the item to
    ''' the new collection nor removes it from the one it referred to before.
    ''' </summary>
    Public Property ParentList() As HQItemCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As HQItemCollection)
            ' Replaces the reference only. An item put into a second collection keeps just the
            ' latest reference, so CancelEdit on a new item removes it from that collection alone.
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline returned by the Original properties. The Old
    ''' snapshot is not copied here.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Example: a loaded Name_TX of "Milk" that is changed to "Oat Milk" reports
        ' OriginalName_TX "Milk" until this runs, and "Oat Milk" afterwards. Each line is a plain
        ' copy with no notification, because no current value moves.
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgTarget_Margin_NR = m_Target_Margin_NR
        m_OrgIngredients_TX = m_Ingredients_TX
        m_OrgIngredients_ID = m_Ingredients_ID
        ' Creation and modification stamps are baselined like any other column. Nothing in this
        ' class stamps them itself.
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgServing_Size_Name_TX = m_Serving_Size_Name_TX
        m_OrgServing_Size_Per_Container_TX = m_Serving_Size_Per_Container_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgRef_Custom_ID = m_Ref_Custom_ID
        ' Tax_YN and the six tax slots are baselined separately, each as it stands, with no check
        ' that the flag and the slots agree.
        m_OrgTax_YN = m_Tax_YN
        m_OrgTax1_ID = m_Tax1_ID
        m_OrgTax2_ID = m_Tax2_ID
        m_OrgTax3_ID = m_Tax3_ID
        m_OrgTax4_ID = m_Tax4_ID
        m_OrgTax5_ID = m_Tax5_ID
        m_OrgTax6_ID = m_Tax6_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgDeposit_Item_ID = m_Deposit_Item_ID
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgFract_YN = m_Fract_YN
        m_OrgColor_ID = m_Color_ID
        m_OrgPrompt_For_Description_YN = m_Prompt_For_Description_YN
        m_OrgPrompt_For_Price_YN = m_Prompt_For_Price_YN
        m_OrgPOS_Discountable_YN = m_POS_Discountable_YN
        m_OrgVariable_Weight_YN = m_Variable_Weight_YN
        m_OrgFood_Stamps_YN = m_Food_Stamps_YN
        m_OrgRain_Check_YN = m_Rain_Check_YN
        m_OrgDesc_TX = m_Desc_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgImage_Url_TX = m_Image_Url_TX
        m_OrgDiscontinued_YN = m_Discontinued_YN
        m_OrgPLU_TX = m_PLU_TX
        m_OrgOverride_Desc_YN = m_Override_Desc_YN
        ' The raw four-state code, including "A" or "D", becomes the original.
        m_OrgTransmitToScale_YN = m_TransmitToScale_YN
        m_OrgScale_Desc_TX = m_Scale_Desc_TX
        m_OrgWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
        m_OrgUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
        m_OrgForce_Tare_YN = m_Force_Tare_YN
        m_OrgShelf_Life_TX = m_Shelf_Life_TX
        m_OrgProduct_Life_TX = m_Product_Life_TX
        m_OrgStore_Ingredients_TX = m_Store_Ingredients_TX
        m_OrgNo_Name_Overwrite_YN = m_No_Name_Overwrite_YN
        m_OrgNo_Ingredients_Overwrite_YN = m_No_Ingredients_Overwrite_YN
        m_OrgLabel_Format2_TX = m_Label_Format2_TX
        m_OrgLabel_Format_TX = m_Label_Format_TX
        m_OrgDesc_Font_Size_NR = m_Desc_Font_Size_NR
        m_OrgIngredient_Font_Size_NR = m_Ingredient_Font_Size_NR
        m_OrgUpdate_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
        m_OrgAuto_Update_Cost_YN = m_Auto_Update_Cost_YN
        m_OrgWeb_Item_YN = m_Web_Item_YN
        m_OrgSerialize_YN = m_Serialize_YN
        m_OrgWebsite_Title_TX = m_Website_Title_TX
        m_OrgWebsite_Handle_TX = m_Website_Handle_TX
        m_OrgShipping_Weight_NR = m_Shipping_Weight_NR
        m_OrgShip_Length_NR = m_Ship_Length_NR
        m_OrgShip_Height_NR = m_Ship_Height_NR
        m_OrgShip_Width_NR = m_Ship_Width_NR
        m_OrgSEO_Desc_TX = m_SEO_Desc_TX
        m_OrgSEO_Title_TX = m_SEO_Title_TX
        m_OrgWeb_Desc_TX = m_Web_Desc_TX
        m_OrgDepreciation_Item_YN = m_Depreciation_Item_YN
        m_OrgForce_Shelf_Life_YN = m_Force_Shelf_Life_YN
        m_OrgForce_Product_Life_YN = m_Force_Product_Life_YN
        m_OrgDeleteFromScale_YN = m_DeleteFromScale_YN
        m_OrgDont_Send_Nutrifacts_YN = m_Dont_Send_Nutrifacts_YN
        ' Dept_Num_ID becomes an original like any other column. OldScaleDept is not touched here
        ' and keeps whatever value a caller last gave it.
        m_OrgDept_Num_ID = m_Dept_Num_ID
        m_OrgCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
        m_OrgSendSpecialPrices_YN = m_SendSpecialPrices_YN
        m_OrgStore_Name_TX = m_Store_Name_TX
        ' Last copy before the base call. This method leaves the Old snapshot untouched, so if an
        ' edit is still open, a later CancelEdit restores the values from its BeginEdit while the
        ' originals keep the values accepted here.
        m_OrgUPC_TX = m_UPC_TX

        ' Kept after the field copy, so the base processing runs with the originals already
        ' updated.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Opens an edit by copying the current values into the Old snapshot. While an edit is open,
    ''' further calls leave the snapshot alone, so CancelEdit rolls back to the state at the first
    ''' BeginEdit and not the latest one. Example: BeginEdit, then Name_TX = "A", then BeginEdit
    ''' again, then Name_TX = "B", then CancelEdit restores the name held before "A". Bound grids
    ''' commonly call BeginEdit more than once for the same row, which this guard absorbs.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The snapshot below reads the fields directly, so no getter logic runs and no change
        ' notification is raised while the edit opens. m_Editing is declared outside this class
        ' and is the only guard on the copy.
        If Not m_Editing Then
            ' Copies are value for value. Strings are immutable and nullables are structures, so
            ' later writes to the current fields cannot alter the snapshot.
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldTarget_Margin_NR = m_Target_Margin_NR
            m_OldIngredients_TX = m_Ingredients_TX
            m_OldIngredients_ID = m_Ingredients_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldServing_Size_Name_TX = m_Serving_Size_Name_TX
            m_OldServing_Size_Per_Container_TX = m_Serving_Size_Per_Container_TX
            m_OldMfg_ID = m_Mfg_ID
            m_OldCategory_ID = m_Category_ID
            m_OldRef_Custom_ID = m_Ref_Custom_ID
            m_OldTax_YN = m_Tax_YN
            m_OldTax1_ID = m_Tax1_ID
            m_OldTax2_ID = m_Tax2_ID
            m_OldTax3_ID = m_Tax3_ID
            m_OldTax4_ID = m_Tax4_ID
            m_OldTax5_ID = m_Tax5_ID
            m_OldTax6_ID = m_Tax6_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldDeposit_Item_ID = m_Deposit_Item_ID
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldFract_YN = m_Fract_YN
            m_OldColor_ID = m_Color_ID
            m_OldPrompt_For_Description_YN = m_Prompt_For_Description_YN
            m_OldPrompt_For_Price_YN = m_Prompt_For_Price_YN
            m_OldPOS_Discountable_YN = m_POS_Discountable_YN
            m_OldVariable_Weight_YN = m_Variable_Weight_YN
            m_OldFood_Stamps_YN = m_Food_Stamps_YN
            m_OldRain_Check_YN = m_Rain_Check_YN
            m_OldDesc_TX = m_Desc_TX
            m_OldStyle_TX = m_Style_TX
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldImage_Url_TX = m_Image_Url_TX
            m_OldDiscontinued_YN = m_Discontinued_YN
            m_OldPLU_TX = m_PLU_TX
            m_OldOverride_Desc_YN = m_Override_Desc_YN
            m_OldTransmitToScale_YN = m_TransmitToScale_YN
            m_OldScale_Desc_TX = m_Scale_Desc_TX
            m_OldWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
            m_OldUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
            m_OldForce_Tare_YN = m_Force_Tare_YN
            m_OldShelf_Life_TX = m_Shelf_Life_TX
            m_OldProduct_Life_TX = m_Product_Life_TX
            m_OldStore_Ingredients_TX = m_Store_Ingredients_TX
            m_OldNo_Name_Overwrite_YN = m_No_Name_Overwrite_YN
            m_OldNo_Ingredients_Overwrite_YN = m_No_Ingredients_Overwrite_YN
            m_OldLabel_Format2_TX = m_Label_Format2_TX
            m_OldLabel_Format_TX = m_Label_Format_TX
            m_OldDesc_Font_Size_NR = m_Desc_Font_Size_NR
            m_OldIngredient_Font_Size_NR = m_Ingredient_Font_Size_NR
            m_OldUpdate_Base_Case_Costs_YN = m_Update_Base_Case_Costs_YN
            m_OldAuto_Update_Cost_YN = m_Auto_Update_Cost_YN
            m_OldWeb_Item_YN = m_Web_Item_YN
            m_OldSerialize_YN = m_Serialize_YN
            m_OldWebsite_Title_TX = m_Website_Title_TX
            m_OldWebsite_Handle_TX = m_Website_Handle_TX
            m_OldShipping_Weight_NR = m_Shipping_Weight_NR
            m_OldShip_Length_NR = m_Ship_Length_NR
            m_OldShip_Height_NR = m_Ship_Height_NR
            m_OldShip_Width_NR = m_Ship_Width_NR
            m_OldSEO_Desc_TX = m_SEO_Desc_TX
            m_OldSEO_Title_TX = m_SEO_Title_TX
            m_OldWeb_Desc_TX = m_Web_Desc_TX
            m_OldDepreciation_Item_YN = m_Depreciation_Item_YN
            m_OldForce_Shelf_Life_YN = m_Force_Shelf_Life_YN
            m_OldForce_Product_Life_YN = m_Force_Product_Life_YN
            m_OldDeleteFromScale_YN = m_DeleteFromScale_YN
            m_OldDont_Send_Nutrifacts_YN = m_Dont_Send_Nutrifacts_YN
            m_OldDept_Num_ID = m_Dept_Num_ID
            m_OldCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
            m_OldSendSpecialPrices_YN = m_SendSpecialPrices_YN
            m_OldStore_Name_TX = m_Store_Name_TX
            ' Last snapshot copy. DtoGUID, OldScaleDept, ParentList and IsDeleted are not in the
            ' snapshot, so CancelEdit leaves any change made to them during the edit in place.
            m_OldUPC_TX = m_UPC_TX
        End If
        ' Set on every call, including the ignored repeats. In this class only CancelEdit clears
        ' it.
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Rolls the current values back to the Old snapshot when an edit is open. The fields are
    ''' written directly, so no change notification is raised for the restored values, and a bound
    ''' view has to read the item again to show them.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' With no open edit nothing is restored, because the Old fields may still hold values from
        ' an earlier, finished edit.
        If m_Editing Then
            ' Item_ID is restored as well, so a key assigned during the edit is dropped on cancel.
            m_Item_ID = m_OldItem_ID
            ' Plain field writes bypass the setters, so none of the column change rules run here.
            ' A snapshot holding "" comes back as "", even where a setter would have kept Nothing.
            m_Name_TX = m_OldName_TX
            m_Target_Margin_NR = m_OldTarget_Margin_NR
            m_Ingredients_TX = m_OldIngredients_TX
            m_Ingredients_ID = m_OldIngredients_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Serving_Size_Name_TX = m_OldServing_Size_Name_TX
            m_Serving_Size_Per_Container_TX = m_OldServing_Size_Per_Container_TX
            m_Mfg_ID = m_OldMfg_ID
            m_Category_ID = m_OldCategory_ID
            m_Ref_Custom_ID = m_OldRef_Custom_ID
            m_Tax_YN = m_OldTax_YN
            m_Tax1_ID = m_OldTax1_ID
            m_Tax2_ID = m_OldTax2_ID
            m_Tax3_ID = m_OldTax3_ID
            m_Tax4_ID = m_OldTax4_ID
            m_Tax5_ID = m_OldTax5_ID
            m_Tax6_ID = m_OldTax6_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Deposit_Item_ID = m_OldDeposit_Item_ID
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Fract_YN = m_OldFract_YN
            m_Color_ID = m_OldColor_ID
            m_Prompt_For_Description_YN = m_OldPrompt_For_Description_YN
            m_Prompt_For_Price_YN = m_OldPrompt_For_Price_YN
            m_POS_Discountable_YN = m_OldPOS_Discountable_YN
            m_Variable_Weight_YN = m_OldVariable_Weight_YN
            m_Food_Stamps_YN = m_OldFood_Stamps_YN
            m_Rain_Check_YN = m_OldRain_Check_YN
            m_Desc_TX = m_OldDesc_TX
            m_Style_TX = m_OldStyle_TX
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Image_Url_TX = m_OldImage_Url_TX
            m_Discontinued_YN = m_OldDiscontinued_YN
            m_PLU_TX = m_OldPLU_TX
            m_Override_Desc_YN = m_OldOverride_Desc_YN
            ' Restores the raw code. TransmitToScale_YDN only reads this field, so it follows
            ' automatically, but no notification is raised under either name.
            m_TransmitToScale_YN = m_OldTransmitToScale_YN
            m_Scale_Desc_TX = m_OldScale_Desc_TX
            m_Wrapped_Tare_Wght_NR = m_OldWrapped_Tare_Wght_NR
            m_Unwrapped_Tare_Wght_NR = m_OldUnwrapped_Tare_Wght_NR
            m_Force_Tare_YN = m_OldForce_Tare_YN
            m_Shelf_Life_TX = m_OldShelf_Life_TX
            m_Product_Life_TX = m_OldProduct_Life_TX
            m_Store_Ingredients_TX = m_OldStore_Ingredients_TX
            m_No_Name_Overwrite_YN = m_OldNo_Name_Overwrite_YN
            m_No_Ingredients_Overwrite_YN = m_OldNo_Ingredients_Overwrite_YN
            m_Label_Format2_TX = m_OldLabel_Format2_TX
            m_Label_Format_TX = m_OldLabel_Format_TX
            m_Desc_Font_Size_NR = m_OldDesc_Font_Size_NR
            m_Ingredient_Font_Size_NR = m_OldIngredient_Font_Size_NR
            m_Update_Base_Case_Costs_YN = m_OldUpdate_Base_Case_Costs_YN
            m_Auto_Update_Cost_YN = m_OldAuto_Update_Cost_YN
            m_Web_Item_YN = m_OldWeb_Item_YN
            m_Serialize_YN = m_OldSerialize_YN
            m_Website_Title_TX = m_OldWebsite_Title_TX
            m_Website_Handle_TX = m_OldWebsite_Handle_TX
            m_Shipping_Weight_NR = m_OldShipping_Weight_NR
            m_Ship_Length_NR = m_OldShip_Length_NR
            m_Ship_Height_NR = m_OldShip_Height_NR
            m_Ship_Width_NR = m_OldShip_Width_NR
            m_SEO_Desc_TX = m_OldSEO_Desc_TX
            m_SEO_Title_TX = m_OldSEO_Title_TX
            m_Web_Desc_TX = m_OldWeb_Desc_TX
            m_Depreciation_Item_YN = m_OldDepreciation_Item_YN
            m_Force_Shelf_Life_YN = m_OldForce_Shelf_Life_YN
            m_Force_Product_Life_YN = m_OldForce_Product_Life_YN
            m_DeleteFromScale_YN = m_OldDeleteFromScale_YN
            m_Dont_Send_Nutrifacts_YN = m_OldDont_Send_Nutrifacts_YN
            m_Dept_Num_ID = m_OldDept_Num_ID
            m_CalculateQtyFromPrice_YN = m_OldCalculateQtyFromPrice_YN
            m_SendSpecialPrices_YN = m_OldSendSpecialPrices_YN
            m_Store_Name_TX = m_OldStore_Name_TX
            ' Last restore. The removal step below reads only m_NewObject and m_ParentList, so the
            ' rolled-back column values do not affect whether the item is removed.
            m_UPC_TX = m_OldUPC_TX
        End If

        ' Runs whether or not an edit was open, and after the restore. An item still flagged as
        ' new is removed from its collection on cancel. An item with no ParentList is only rolled
        ' back and stays where it is.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' The item is removed after its values are rolled back, and m_ParentList is not
            ' cleared. The removed item therefore holds its pre-edit values and still reports that
            ' collection through ParentList.
            m_ParentList.Remove(Me)
        End If
        ' Cleared even when no edit was open, so the next BeginEdit always takes a fresh snapshot.
        m_Editing = False
    End Sub
    ''' <summary>
    ''' Plain accessor with no change check and no change notification, unlike the column
    ''' properties.
    ''' </summary>
    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            ' Writes with no notification, so LoadDataFromDto and GetClone can set the identity
            ' without signalling a column change to bindings.
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable decimal column. The same getter and setter rules apply to every nullable decimal
    ''' property below.
    ''' </summary>
    Public Property Item_ID As System.Nullable(Of Decimal)
        Get
            ' Returns Nothing when empty and the stored value otherwise, so the result always
            ' equals the field.
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Item_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Change rule for nullable columns. The setter stores and notifies only when the value
            ' goes from Nothing to a value, from a value to Nothing, or between two unequal
            ' values. Nothing to Nothing and equal to equal store and raise nothing. Decimal
            ' equality ignores trailing zeros, so with the field at 5.0, setting 5.00 counts as
            ' unchanged and the field keeps 5.0.
            If Value.HasValue And Not m_Item_ID.HasValue Then
                ' Example: field Nothing and Value 7 stores 7 and raises Item_ID. The condition
                ' uses And, so both HasValue tests always run; neither can throw.
                m_Item_ID = Value
                ' The notification name is a string literal. Renaming the property without
                ' changing this text leaves bindings listening for a name that no longer exists.
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
                ' Example: field 7 and Value Nothing stores Nothing and raises Item_ID once. A
                ' second Nothing afterwards matches no branch.
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                ' Example: field 7 and Value 8 stores 8 and raises Item_ID. AndAlso keeps Equals
                ' from running unless both sides hold a value.
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Text column. The same setter rule applies to every String property below.
    ''' </summary>
    Public Property Name_TX As String
        Get
            ' Returns the field unchanged, so an empty name can come back as Nothing or as "",
            ' depending on which path last wrote it.
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Change rule for text columns. Nothing and "" count as the same empty value. The
            ' setter stores and notifies when the value goes between empty and non-empty, or
            ' between two different non-empty strings, and ignores anything else. Setting "" on a
            ' field that holds Nothing leaves Nothing, the reverse leaves "", and neither raises a
            ' notification. Non-empty values are compared with String.Equals, which is ordinal and
            ' case-sensitive with no trimming, so "Milk" to "MILK" and "Milk " to "Milk" are both
            ' changes.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                ' Example: field Nothing and Value "Milk" stores "Milk" and raises Name_TX. The
                ' same happens when the field holds "".
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                ' Stores whichever empty form was passed. Example: "Milk" set to "" leaves "",
                ' while "Milk" set to Nothing leaves Nothing. Both raise Name_TX once.
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso
           Not Value.Equals(m_Name_TX) Then
                ' Example: "Milk" to "Oat Milk" stores and raises Name_TX. "Milk" to "Milk"
                ' matches no branch, so nothing is stored or raised.
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same change rule as Item_ID. There is no range check, so any decimal, negative included, is
    ''' stored as given.
    ''' </summary>
    Public Property Target_Margin_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Target_Margin_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Target_Margin_NR.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Example: field Nothing and Value 0 counts as a change, because HasValue tells a
            ' margin of zero from no margin. Field 0 and Value Nothing is a change as well.
            If Value.HasValue And Not m_Target_Margin_NR.HasValue Then
                m_Target_Margin_NR = Value
                NotifyPropertyChanged("Target_Margin_NR")
            ElseIf m_Target_Margin_NR.HasValue And Not Value.HasValue Then
                m_Target_Margin_NR = Value
                NotifyPropertyChanged("Target_Margin_NR")
            ElseIf Value.HasValue AndAlso m_Target_Margin_NR.HasValue AndAlso Not Value.Equals(m_Target_Margin_NR) Then
                ' Example: field 0.25 and Value 0.3 stores 0.3. Field 0.25 and Value 0.250 stores
                ' nothing, because the two decimals are equal, so the field keeps its own scale.
                m_Target_Margin_NR = Value
                NotifyPropertyChanged("Target_Margin_NR")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Independent of Store_Ingredients_TX and Ingredients_ID. The setter does not read
    ''' No_Ingredients_Overwrite_YN, so that flag does not stop a write or a load from replacing
    ''' this text.
    ''' </summary>
    Public Property Ingredients_TX As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ingredients_TX) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(Value) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ingredients_TX) AndAlso
           Not Value.Equals(m_Ingredients_TX) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' A numeric link held apart from the Ingredients_TX text. Setting either one never clears or
    ''' fills the other.
    ''' </summary>
    Public Property Ingredients_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Ingredients_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Ingredients_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Ingredients_ID.HasValue Then
                m_Ingredients_ID = Value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf m_Ingredients_ID.HasValue And Not Value.HasValue Then
                m_Ingredients_ID = Value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf Value.HasValue AndAlso m_Ingredients_ID.HasValue AndAlso Not Value.Equals(m_Ingredients_ID) Then
                m_Ingredients_ID = Value
                NotifyPropertyChanged("Ingredients_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Nullable DateTime column. The same rules apply to Mod_DT.
    ''' </summary>
    Public Property Creat_DT As System.Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Creat_DT.Value, System.Nullable(Of DateTime))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' DateTime equality compares ticks only and ignores Kind. A value with the same ticks
            ' but a different Kind counts as unchanged, and the old Kind is kept. Example: with
            ' the field at 10:00 Local, setting 10:00 Utc stores nothing and raises nothing.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Compared case-sensitively like every text column, so the same user name written in another
    ''' case counts as a change and raises Creat_BY.
    ''' </summary>
    Public Property Creat_BY As String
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso
           Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Nothing in this class stamps this value. AcceptChanges, GetDto and the setters leave it
    ''' exactly as the caller set it, and the same goes for Mod_BY, Creat_DT and Creat_BY.
    ''' </summary>
    Public Property Mod_DT As System.Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Mod_DT.Value, System.Nullable(Of DateTime))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Set only by callers. Like Mod_DT, it goes into the dto exactly as it stands, so a caller
    ''' that wants the editor recorded sets it before GetDto.
    ''' </summary>
    Public Property Mod_BY As String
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso
           Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Any text is accepted. No check here limits this flag, or any other _YN column, to "Y" or
    ''' "N".
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso
           Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property


    Public Property Serving_Size_Name_TX As String
        Get
            Return m_Serving_Size_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Serving_Size_Name_TX) Then
                m_Serving_Size_Name_TX = Value
                NotifyPropertyChanged("Serving_Size_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Serving_Size_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Serving_Size_Name_TX = Value
                NotifyPropertyChanged("Serving_Size_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Serving_Size_Name_TX) AndAlso
           Not Value.Equals(m_Serving_Size_Name_TX) Then
                m_Serving_Size_Name_TX = Value
                NotifyPropertyChanged("Serving_Size_Name_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Kept as text, so a value such as "2.5" or "about 3" is stored exactly as written and is
    ''' never parsed as a number here.
    ''' </summary>
    Public Property Serving_Size_Per_Container_TX As String
        Get
            Return m_Serving_Size_Per_Container_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX) Then
                m_Serving_Size_Per_Container_TX = Value
                NotifyPropertyChanged("Serving_Size_Per_Container_TX")
            ElseIf Not String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX) And String.IsNullOrEmpty(Value) Then
                m_Serving_Size_Per_Container_TX = Value
                NotifyPropertyChanged("Serving_Size_Per_Container_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX) AndAlso
           Not Value.Equals(m_Serving_Size_Per_Container_TX) Then
                m_Serving_Size_Per_Container_TX = Value
                NotifyPropertyChanged("Serving_Size_Per_Container_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Held as a nullable decimal id. Nothing here checks that the id refers to an existing record;
    ''' any value, or Nothing, is stored and sent.
    ''' </summary>
    Public Property Mfg_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Mfg_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Mfg_ID.HasValue Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not Value.HasValue Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not Value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Setting Category_ID does not clear or check Sub_Category_ID, so a change of category can
    ''' leave the previous sub-category id in place.
    ''' </summary>
    Public Property Category_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Category_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not Value.HasValue Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf Value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not Value.Equals(m_Category_ID) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property


    Public Property Ref_Custom_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Ref_Custom_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Ref_Custom_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Ref_Custom_ID.HasValue Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf m_Ref_Custom_ID.HasValue And Not Value.HasValue Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf Value.HasValue AndAlso m_Ref_Custom_ID.HasValue AndAlso Not Value.Equals(m_Ref_Custom_ID) Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Independent of the six tax slots below. Setting Tax_YN does not clear or check Tax1_ID to
    ''' Tax6_ID, and the slots may be filled in any combination, gaps included.
    ''' </summary>
    Public Property Tax_YN As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal Value As String)
            ' Example: "Y" to "N" is a change and raises Tax_YN. "Y" to "y" is also a change,
            ' because the non-empty comparison is case-sensitive.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(Value) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso
           Not Value.Equals(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Example: Tax1_ID Nothing with Tax2_ID 4 is accepted. The slots are filled and sent one by
    ''' one, and nothing shifts values to close a gap.
    ''' </summary>
    Public Property Tax1_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Tax1_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Tax1_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Tax1_ID.HasValue Then
                m_Tax1_ID = Value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf m_Tax1_ID.HasValue And Not Value.HasValue Then
                m_Tax1_ID = Value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf Value.HasValue AndAlso m_Tax1_ID.HasValue AndAlso Not Value.Equals(m_Tax1_ID) Then
                m_Tax1_ID = Value
                NotifyPropertyChanged("Tax1_ID")
            End If
        End Set
    End Property


    Public Property Tax2_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Tax2_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Tax2_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Tax2_ID.HasValue Then
                m_Tax2_ID = Value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf m_Tax2_ID.HasValue And Not Value.HasValue Then
                m_Tax2_ID = Value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf Value.HasValue AndAlso m_Tax2_ID.HasValue AndAlso Not Value.Equals(m_Tax2_ID) Then
                m_Tax2_ID = Value
                NotifyPropertyChanged("Tax2_ID")
            End If
        End Set
    End Property


    Public Property Tax3_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Tax3_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Tax3_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Tax3_ID.HasValue Then
                m_Tax3_ID = Value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf m_Tax3_ID.HasValue And Not Value.HasValue Then
                m_Tax3_ID = Value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf Value.HasValue AndAlso m_Tax3_ID.HasValue AndAlso Not Value.Equals(m_Tax3_ID) Then
                m_Tax3_ID = Value
                NotifyPropertyChanged("Tax3_ID")
            End If
        End Set
    End Property


    Public Property Tax4_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Tax4_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Tax4_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Tax4_ID.HasValue Then
                m_Tax4_ID = Value
                NotifyPropertyChanged("Tax4_ID")
            ElseIf m_Tax4_ID.HasValue And Not Value.HasValue Then
                m_Tax4_ID = Value
                NotifyPropertyChanged("Tax4_ID")
            ElseIf Value.HasValue AndAlso m_Tax4_ID.HasValue AndAlso Not Value.Equals(m_Tax4_ID) Then
                m_Tax4_ID = Value
                NotifyPropertyChanged("Tax4_ID")
            End If
        End Set
    End Property


    Public Property Tax5_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Tax5_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Tax5_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Tax5_ID.HasValue Then
                m_Tax5_ID = Value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf m_Tax5_ID.HasValue And Not Value.HasValue Then
                m_Tax5_ID = Value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf Value.HasValue AndAlso m_Tax5_ID.HasValue AndAlso Not Value.Equals(m_Tax5_ID) Then
                m_Tax5_ID = Value
                NotifyPropertyChanged("Tax5_ID")
            End If
        End Set
    End Property


    Public Property Tax6_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Tax6_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Tax6_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Tax6_ID.HasValue Then
                m_Tax6_ID = Value
                NotifyPropertyChanged("Tax6_ID")
            ElseIf m_Tax6_ID.HasValue And Not Value.HasValue Then
                m_Tax6_ID = Value
                NotifyPropertyChanged("Tax6_ID")
            ElseIf Value.HasValue AndAlso m_Tax6_ID.HasValue AndAlso Not Value.Equals(m_Tax6_ID) Then
                m_Tax6_ID = Value
                NotifyPropertyChanged("Tax6_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' No link to Category_ID is checked. Any id, or Nothing, is accepted whatever Category_ID
    ''' holds.
    ''' </summary>
    Public Property Sub_Category_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Sub_Category_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Sub_Category_ID.HasValue Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not Value.HasValue Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(m_Sub_Category_ID) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Nothing here checks that this id differs from Item_ID or that it names an existing item. The
    ''' value is stored and sent as given.
    ''' </summary>
    Public Property Deposit_Item_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Deposit_Item_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Deposit_Item_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Deposit_Item_ID.HasValue Then
                m_Deposit_Item_ID = Value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf m_Deposit_Item_ID.HasValue And Not Value.HasValue Then
                m_Deposit_Item_ID = Value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf Value.HasValue AndAlso m_Deposit_Item_ID.HasValue AndAlso Not Value.Equals(m_Deposit_Item_ID) Then
                m_Deposit_Item_ID = Value
                NotifyPropertyChanged("Deposit_Item_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Text is stored as given and compared case-sensitively, with no check against a list of
    ''' codes.
    ''' </summary>
    Public Property Ref_Item_CD As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            ' Example: "NONINVEN" to "noninven" is a change and raises Ref_Item_CD. The code is
            ' not converted to upper case.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso
           Not Value.Equals(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property


    ''' <summary>
    ''' LoadDefaults gives "Y". Variable_Weight_YN and CalculateQtyFromPrice_YN are separate flags,
    ''' and no setter changes one of them when another moves.
    ''' </summary>
    Public Property Fract_YN As String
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Fract_YN) AndAlso
           Not Value.Equals(m_Fract_YN) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            End If
        End Set
    End Property


    Public Property Color_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Color_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Color_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Color_ID.HasValue Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID.HasValue And Not Value.HasValue Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf Value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not Value.Equals(m_Color_ID) Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Separate from Override_Desc_YN. Neither setter reads the other, and LoadDefaults sets both
    ''' to "N" independently.
    ''' </summary>
    Public Property Prompt_For_Description_YN As String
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Description_YN) AndAlso
           Not Value.Equals(m_Prompt_For_Description_YN) Then
                m_Prompt_For_Description_YN = Value
                NotifyPropertyChanged("Prompt_For_Description_YN")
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) AndAlso
           Not Value.Equals(m_Prompt_For_Price_YN) Then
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_POS_Discountable_YN) AndAlso
           Not Value.Equals(m_POS_Discountable_YN) Then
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Variable_Weight_YN) AndAlso
           Not Value.Equals(m_Variable_Weight_YN) Then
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso
           Not Value.Equals(m_Food_Stamps_YN) Then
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Rain_Check_YN) AndAlso
           Not Value.Equals(m_Rain_Check_YN) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' One of several description texts. Name_TX, Desc_TX, Scale_Desc_TX, Web_Desc_TX and
    ''' SEO_Desc_TX are stored apart, and none is filled from another when it is left empty.
    ''' </summary>
    Public Property Desc_TX As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Desc_TX) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) AndAlso
           Not Value.Equals(m_Desc_TX) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso
           Not Value.Equals(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Held as a nullable decimal despite the CD suffix. The constructor and the transfer object
    ''' carry it as a decimal as well.
    ''' </summary>
    Public Property Ref_Unit_CD As System.Nullable(Of Decimal)
        Get
            If Not m_Ref_Unit_CD.HasValue Then
                Return Nothing
            Else
                Return CType(m_Ref_Unit_CD.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Ref_Unit_CD.HasValue Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue And Not Value.HasValue Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not Value.Equals(m_Ref_Unit_CD) Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Stored as plain text. No URL syntax is checked, and relative and absolute forms are both
    ''' kept as written.
    ''' </summary>
    Public Property Image_Url_TX As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Image_Url_TX) Then
                m_Image_Url_TX = Value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(m_Image_Url_TX) And String.IsNullOrEmpty(Value) Then
                m_Image_Url_TX = Value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Image_Url_TX) AndAlso
           Not Value.Equals(m_Image_Url_TX) Then
                m_Image_Url_TX = Value
                NotifyPropertyChanged("Image_Url_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Independent of Activ_YN. An item may hold "Y" in both at once, because neither setter reads
    ''' the other.
    ''' </summary>
    Public Property Discontinued_YN As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(Value) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Discontinued_YN) AndAlso
           Not Value.Equals(m_Discontinued_YN) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Stored as text, so leading zeros are kept.
    ''' </summary>
    Public Property PLU_TX As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal Value As String)
            ' Example: "00123" and "123" are different strings, so a move between them is a change
            ' and raises PLU_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PLU_TX) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(Value) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) AndAlso
           Not Value.Equals(m_PLU_TX) Then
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
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Override_Desc_YN) Then
                m_Override_Desc_YN = Value
                NotifyPropertyChanged("Override_Desc_YN")
            ElseIf Not String.IsNullOrEmpty(m_Override_Desc_YN) And String.IsNullOrEmpty(Value) Then
                m_Override_Desc_YN = Value
                NotifyPropertyChanged("Override_Desc_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Override_Desc_YN) AndAlso
           Not Value.Equals(m_Override_Desc_YN) Then
                m_Override_Desc_YN = Value
                NotifyPropertyChanged("Override_Desc_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Raw four-state code behind TransmitToScale_YDN: "N", "Y", "A" or "D". LoadDataFromDto,
    ''' GetDto, GetClone and CancelEdit all handle this raw code, so an "A" or "D" set through
    ''' TransmitToScale_YDN travels unchanged to the transfer object and to a clone.
    ''' </summary>
    Public Property TransmitToScale_YN As String
        Get
            ' Returns the raw code. TransmitToScale_YDN calls this getter for its two-state
            ' reading, so the two views always agree with this field.
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal Value As String)
            ' This check is also what filters the same-value writes from TransmitToScale_YDN, so
            ' ticking an item whose code is already "A" or "Y" raises nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_TransmitToScale_YN) Then
                ' Notifications from this setter carry only the name TransmitToScale_YN, whether
                ' the write came from a caller, from LoadDataFromDto or from the
                ' TransmitToScale_YDN setter.
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(Value) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_TransmitToScale_YN) AndAlso
           Not Value.Equals(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            End If
        End Set
    End Property


    Public Property Scale_Desc_TX As String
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Scale_Desc_TX) AndAlso
           Not Value.Equals(m_Scale_Desc_TX) Then
                m_Scale_Desc_TX = Value
                NotifyPropertyChanged("Scale_Desc_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' No link to Force_Tare_YN or to Unwrapped_Tare_Wght_NR. Each value is stored and sent on its
    ''' own.
    ''' </summary>
    Public Property Wrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Wrapped_Tare_Wght_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Wrapped_Tare_Wght_NR.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Wrapped_Tare_Wght_NR.HasValue Then
                m_Wrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf m_Wrapped_Tare_Wght_NR.HasValue And Not Value.HasValue Then
                m_Wrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf Value.HasValue AndAlso m_Wrapped_Tare_Wght_NR.HasValue AndAlso Not Value.Equals(m_Wrapped_Tare_Wght_NR) Then
                m_Wrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            End If
        End Set
    End Property


    Public Property Unwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Unwrapped_Tare_Wght_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Unwrapped_Tare_Wght_NR.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Unwrapped_Tare_Wght_NR.HasValue Then
                m_Unwrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf m_Unwrapped_Tare_Wght_NR.HasValue And Not Value.HasValue Then
                m_Unwrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf Value.HasValue AndAlso m_Unwrapped_Tare_Wght_NR.HasValue AndAlso Not Value.Equals(m_Unwrapped_Tare_Wght_NR) Then
                m_Unwrapped_Tare_Wght_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            End If
        End Set
    End Property


    Public Property Force_Tare_YN As String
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Force_Tare_YN) AndAlso
           Not Value.Equals(m_Force_Tare_YN) Then
                m_Force_Tare_YN = Value
                NotifyPropertyChanged("Force_Tare_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Text, not a number, so "7" and "07" are different values and both are sent as written.
    ''' Force_Shelf_Life_YN is a separate flag that this setter does not read.
    ''' </summary>
    Public Property Shelf_Life_TX As String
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Shelf_Life_TX) AndAlso
           Not Value.Equals(m_Shelf_Life_TX) Then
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
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not String.IsNullOrEmpty(m_Product_Life_TX) And String.IsNullOrEmpty(Value) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Product_Life_TX) AndAlso
           Not Value.Equals(m_Product_Life_TX) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Ingredients_TX) AndAlso
           Not Value.Equals(m_Store_Ingredients_TX) Then
                m_Store_Ingredients_TX = Value
                NotifyPropertyChanged("Store_Ingredients_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Stored and sent only. The Name_TX setter and LoadDataFromDto do not read this flag, so it
    ''' does not stop a load from replacing Name_TX.
    ''' </summary>
    Public Property No_Name_Overwrite_YN As String
        Get
            Return m_No_Name_Overwrite_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_No_Name_Overwrite_YN) Then
                m_No_Name_Overwrite_YN = Value
                NotifyPropertyChanged("No_Name_Overwrite_YN")
            ElseIf Not String.IsNullOrEmpty(m_No_Name_Overwrite_YN) And String.IsNullOrEmpty(Value) Then
                m_No_Name_Overwrite_YN = Value
                NotifyPropertyChanged("No_Name_Overwrite_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_No_Name_Overwrite_YN) AndAlso
           Not Value.Equals(m_No_Name_Overwrite_YN) Then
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
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) Then
                m_No_Ingredients_Overwrite_YN = Value
                NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            ElseIf Not String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) And String.IsNullOrEmpty(Value) Then
                m_No_Ingredients_Overwrite_YN = Value
                NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) AndAlso
           Not Value.Equals(m_No_Ingredients_Overwrite_YN) Then
                m_No_Ingredients_Overwrite_YN = Value
                NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            End If
        End Set
    End Property


    Public Property Label_Format2_TX As String
        Get
            Return m_Label_Format2_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Label_Format2_TX) Then
                m_Label_Format2_TX = Value
                NotifyPropertyChanged("Label_Format2_TX")
            ElseIf Not String.IsNullOrEmpty(m_Label_Format2_TX) And String.IsNullOrEmpty(Value) Then
                m_Label_Format2_TX = Value
                NotifyPropertyChanged("Label_Format2_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Label_Format2_TX) AndAlso
           Not Value.Equals(m_Label_Format2_TX) Then
                m_Label_Format2_TX = Value
                NotifyPropertyChanged("Label_Format2_TX")
            End If
        End Set
    End Property


    Public Property Label_Format_TX As String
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Label_Format_TX) AndAlso
           Not Value.Equals(m_Label_Format_TX) Then
                m_Label_Format_TX = Value
                NotifyPropertyChanged("Label_Format_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' No range check. A value of 0, a negative size or a fraction such as 10.5 is stored and sent
    ''' unchanged.
    ''' </summary>
    Public Property Desc_Font_Size_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Desc_Font_Size_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Desc_Font_Size_NR.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Desc_Font_Size_NR.HasValue Then
                m_Desc_Font_Size_NR = Value
                NotifyPropertyChanged("Desc_Font_Size_NR")
            ElseIf m_Desc_Font_Size_NR.HasValue And Not Value.HasValue Then
                m_Desc_Font_Size_NR = Value
                NotifyPropertyChanged("Desc_Font_Size_NR")
            ElseIf Value.HasValue AndAlso m_Desc_Font_Size_NR.HasValue AndAlso Not Value.Equals(m_Desc_Font_Size_NR) Then
                m_Desc_Font_Size_NR = Value
                NotifyPropertyChanged("Desc_Font_Size_NR")
            End If
        End Set
    End Property


    Public Property Ingredient_Font_Size_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Ingredient_Font_Size_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Ingredient_Font_Size_NR.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Ingredient_Font_Size_NR.HasValue Then
                m_Ingredient_Font_Size_NR = Value
                NotifyPropertyChanged("Ingredient_Font_Size_NR")
            ElseIf m_Ingredient_Font_Size_NR.HasValue And Not Value.HasValue Then
                m_Ingredient_Font_Size_NR = Value
                NotifyPropertyChanged("Ingredient_Font_Size_NR")
            ElseIf Value.HasValue AndAlso m_Ingredient_Font_Size_NR.HasValue AndAlso Not Value.Equals(m_Ingredient_Font_Size_NR) Then
                m_Ingredient_Font_Size_NR = Value
                NotifyPropertyChanged("Ingredient_Font_Size_NR")
            End If
        End Set
    End Property


    ''' <summary>
    ''' LoadDefaults gives no default here. On an object that starts with no values, the field stays
    ''' Nothing until a caller or a load sets it.
    ''' </summary>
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Update_Base_Case_Costs_YN) AndAlso
           Not Value.Equals(m_Update_Base_Case_Costs_YN) Then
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
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Auto_Update_Cost_YN) Then
                m_Auto_Update_Cost_YN = Value
                NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf Not String.IsNullOrEmpty(m_Auto_Update_Cost_YN) And String.IsNullOrEmpty(Value) Then
                m_Auto_Update_Cost_YN = Value
                NotifyPropertyChanged("Auto_Update_Cost_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Auto_Update_Cost_YN) AndAlso
           Not Value.Equals(m_Auto_Update_Cost_YN) Then
                m_Auto_Update_Cost_YN = Value
                NotifyPropertyChanged("Auto_Update_Cost_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Does not gate the web columns. Website_Title_TX, SEO_Title_TX and the rest can hold text
    ''' while this flag is "N", and GetDto sends all of them regardless.
    ''' </summary>
    Public Property Web_Item_YN As String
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Item_YN) AndAlso
           Not Value.Equals(m_Web_Item_YN) Then
                m_Web_Item_YN = Value
                NotifyPropertyChanged("Web_Item_YN")
            End If
        End Set
    End Property


    Public Property Serialize_YN As String
        Get
            Return m_Serialize_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Serialize_YN) Then
                m_Serialize_YN = Value
                NotifyPropertyChanged("Serialize_YN")
            ElseIf Not String.IsNullOrEmpty(m_Serialize_YN) And String.IsNullOrEmpty(Value) Then
                m_Serialize_YN = Value
                NotifyPropertyChanged("Serialize_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Serialize_YN) AndAlso
           Not Value.Equals(m_Serialize_YN) Then
                m_Serialize_YN = Value
                NotifyPropertyChanged("Serialize_YN")
            End If
        End Set
    End Property


    Public Property Website_Title_TX As String
        Get
            Return m_Website_Title_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Website_Title_TX) Then
                m_Website_Title_TX = Value
                NotifyPropertyChanged("Website_Title_TX")
            ElseIf Not String.IsNullOrEmpty(m_Website_Title_TX) And String.IsNullOrEmpty(Value) Then
                m_Website_Title_TX = Value
                NotifyPropertyChanged("Website_Title_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Website_Title_TX) AndAlso
           Not Value.Equals(m_Website_Title_TX) Then
                m_Website_Title_TX = Value
                NotifyPropertyChanged("Website_Title_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Kept exactly as written. Nothing here changes its case, trims it or checks that it is
    ''' unique.
    ''' </summary>
    Public Property Website_Handle_TX As String
        Get
            Return m_Website_Handle_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Website_Handle_TX) Then
                m_Website_Handle_TX = Value
                NotifyPropertyChanged("Website_Handle_TX")
            ElseIf Not String.IsNullOrEmpty(m_Website_Handle_TX) And String.IsNullOrEmpty(Value) Then
                m_Website_Handle_TX = Value
                NotifyPropertyChanged("Website_Handle_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Website_Handle_TX) AndAlso
           Not Value.Equals(m_Website_Handle_TX) Then
                m_Website_Handle_TX = Value
                NotifyPropertyChanged("Website_Handle_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' The four shipping numbers are stored and passed to the transfer object as given, with no
    ''' unit conversion and no range check.
    ''' </summary>
    Public Property Shipping_Weight_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Shipping_Weight_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Shipping_Weight_NR.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Example: field 1.5 and Value 1.50 stores nothing, because the two decimals are
            ' equal, so the field keeps 1.5.
            If Value.HasValue And Not m_Shipping_Weight_NR.HasValue Then
                m_Shipping_Weight_NR = Value
                NotifyPropertyChanged("Shipping_Weight_NR")
            ElseIf m_Shipping_Weight_NR.HasValue And Not Value.HasValue Then
                m_Shipping_Weight_NR = Value
                NotifyPropertyChanged("Shipping_Weight_NR")
            ElseIf Value.HasValue AndAlso m_Shipping_Weight_NR.HasValue AndAlso Not Value.Equals(m_Shipping_Weight_NR) Then
                m_Shipping_Weight_NR = Value
                NotifyPropertyChanged("Shipping_Weight_NR")
            End If
        End Set
    End Property


    Public Property Ship_Length_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Ship_Length_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Ship_Length_NR.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Ship_Length_NR.HasValue Then
                m_Ship_Length_NR = Value
                NotifyPropertyChanged("Ship_Length_NR")
            ElseIf m_Ship_Length_NR.HasValue And Not Value.HasValue Then
                m_Ship_Length_NR = Value
                NotifyPropertyChanged("Ship_Length_NR")
            ElseIf Value.HasValue AndAlso m_Ship_Length_NR.HasValue AndAlso Not Value.Equals(m_Ship_Length_NR) Then
                m_Ship_Length_NR = Value
                NotifyPropertyChanged("Ship_Length_NR")
            End If
        End Set
    End Property


    Public Property Ship_Height_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Ship_Height_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Ship_Height_NR.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Ship_Height_NR.HasValue Then
                m_Ship_Height_NR = Value
                NotifyPropertyChanged("Ship_Height_NR")
            ElseIf m_Ship_Height_NR.HasValue And Not Value.HasValue Then
                m_Ship_Height_NR = Value
                NotifyPropertyChanged("Ship_Height_NR")
            ElseIf Value.HasValue AndAlso m_Ship_Height_NR.HasValue AndAlso Not Value.Equals(m_Ship_Height_NR) Then
                m_Ship_Height_NR = Value
                NotifyPropertyChanged("Ship_Height_NR")
            End If
        End Set
    End Property


    Public Property Ship_Width_NR As System.Nullable(Of Decimal)
        Get
            If Not m_Ship_Width_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Ship_Width_NR.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Ship_Width_NR.HasValue Then
                m_Ship_Width_NR = Value
                NotifyPropertyChanged("Ship_Width_NR")
            ElseIf m_Ship_Width_NR.HasValue And Not Value.HasValue Then
                m_Ship_Width_NR = Value
                NotifyPropertyChanged("Ship_Width_NR")
            ElseIf Value.HasValue AndAlso m_Ship_Width_NR.HasValue AndAlso Not Value.Equals(m_Ship_Width_NR) Then
                m_Ship_Width_NR = Value
                NotifyPropertyChanged("Ship_Width_NR")
            End If
        End Set
    End Property


    Public Property SEO_Desc_TX As String
        Get
            Return m_SEO_Desc_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SEO_Desc_TX) Then
                m_SEO_Desc_TX = Value
                NotifyPropertyChanged("SEO_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_SEO_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_SEO_Desc_TX = Value
                NotifyPropertyChanged("SEO_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SEO_Desc_TX) AndAlso
           Not Value.Equals(m_SEO_Desc_TX) Then
                m_SEO_Desc_TX = Value
                NotifyPropertyChanged("SEO_Desc_TX")
            End If
        End Set
    End Property


    Public Property SEO_Title_TX As String
        Get
            Return m_SEO_Title_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SEO_Title_TX) Then
                m_SEO_Title_TX = Value
                NotifyPropertyChanged("SEO_Title_TX")
            ElseIf Not String.IsNullOrEmpty(m_SEO_Title_TX) And String.IsNullOrEmpty(Value) Then
                m_SEO_Title_TX = Value
                NotifyPropertyChanged("SEO_Title_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SEO_Title_TX) AndAlso
           Not Value.Equals(m_SEO_Title_TX) Then
                m_SEO_Title_TX = Value
                NotifyPropertyChanged("SEO_Title_TX")
            End If
        End Set
    End Property


    Public Property Web_Desc_TX As String
        Get
            Return m_Web_Desc_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Desc_TX) Then
                m_Web_Desc_TX = Value
                NotifyPropertyChanged("Web_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Web_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_Web_Desc_TX = Value
                NotifyPropertyChanged("Web_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Desc_TX) AndAlso
           Not Value.Equals(m_Web_Desc_TX) Then
                m_Web_Desc_TX = Value
                NotifyPropertyChanged("Web_Desc_TX")
            End If
        End Set
    End Property


    Public Property Depreciation_Item_YN As String
        Get
            Return m_Depreciation_Item_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Depreciation_Item_YN) Then
                m_Depreciation_Item_YN = Value
                NotifyPropertyChanged("Depreciation_Item_YN")
            ElseIf Not String.IsNullOrEmpty(m_Depreciation_Item_YN) And String.IsNullOrEmpty(Value) Then
                m_Depreciation_Item_YN = Value
                NotifyPropertyChanged("Depreciation_Item_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Depreciation_Item_YN) AndAlso
           Not Value.Equals(m_Depreciation_Item_YN) Then
                m_Depreciation_Item_YN = Value
                NotifyPropertyChanged("Depreciation_Item_YN")
            End If
        End Set
    End Property


    Public Property Force_Shelf_Life_YN As String
        Get
            Return m_Force_Shelf_Life_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Force_Shelf_Life_YN) Then
                m_Force_Shelf_Life_YN = Value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN) And String.IsNullOrEmpty(Value) Then
                m_Force_Shelf_Life_YN = Value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN) AndAlso
           Not Value.Equals(m_Force_Shelf_Life_YN) Then
                m_Force_Shelf_Life_YN = Value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            End If
        End Set
    End Property


    Public Property Force_Product_Life_YN As String
        Get
            Return m_Force_Product_Life_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Force_Product_Life_YN) Then
                m_Force_Product_Life_YN = Value
                NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf Not String.IsNullOrEmpty(m_Force_Product_Life_YN) And String.IsNullOrEmpty(Value) Then
                m_Force_Product_Life_YN = Value
                NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Force_Product_Life_YN) AndAlso
           Not Value.Equals(m_Force_Product_Life_YN) Then
                m_Force_Product_Life_YN = Value
                NotifyPropertyChanged("Force_Product_Life_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Independent of TransmitToScale_YN and its "D" code. Neither setter reads or writes the
    ''' other.
    ''' </summary>
    Public Property DeleteFromScale_YN As String
        Get
            Return m_DeleteFromScale_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_DeleteFromScale_YN) Then
                m_DeleteFromScale_YN = Value
                NotifyPropertyChanged("DeleteFromScale_YN")
            ElseIf Not String.IsNullOrEmpty(m_DeleteFromScale_YN) And String.IsNullOrEmpty(Value) Then
                m_DeleteFromScale_YN = Value
                NotifyPropertyChanged("DeleteFromScale_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_DeleteFromScale_YN) AndAlso
           Not Value.Equals(m_DeleteFromScale_YN) Then
                m_DeleteFromScale_YN = Value
                NotifyPropertyChanged("DeleteFromScale_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Stored and sent as given. No other column in this class is cleared or changed when this flag
    ''' is set.
    ''' </summary>
    Public Property Dont_Send_Nutrifacts_YN As String
        Get
            Return m_Dont_Send_Nutrifacts_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dont_Send_Nutrifacts_YN) Then
                m_Dont_Send_Nutrifacts_YN = Value
                NotifyPropertyChanged("Dont_Send_Nutrifacts_YN")
            ElseIf Not String.IsNullOrEmpty(m_Dont_Send_Nutrifacts_YN) And String.IsNullOrEmpty(Value) Then
                m_Dont_Send_Nutrifacts_YN = Value
                NotifyPropertyChanged("Dont_Send_Nutrifacts_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dont_Send_Nutrifacts_YN) AndAlso
           Not Value.Equals(m_Dont_Send_Nutrifacts_YN) Then
                m_Dont_Send_Nutrifacts_YN = Value
                NotifyPropertyChanged("Dont_Send_Nutrifacts_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Not linked to OldScaleDept. Nothing in this class copies one into the other.
    ''' </summary>
    Public Property Dept_Num_ID As System.Nullable(Of Decimal)
        Get
            If Not m_Dept_Num_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Dept_Num_ID.Value, System.Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Dept_Num_ID.HasValue Then
                m_Dept_Num_ID = Value
                NotifyPropertyChanged("Dept_Num_ID")
            ElseIf m_Dept_Num_ID.HasValue And Not Value.HasValue Then
                m_Dept_Num_ID = Value
                NotifyPropertyChanged("Dept_Num_ID")
            ElseIf Value.HasValue AndAlso m_Dept_Num_ID.HasValue AndAlso Not Value.Equals(m_Dept_Num_ID) Then
                m_Dept_Num_ID = Value
                NotifyPropertyChanged("Dept_Num_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' LoadDefaults gives no default here, just as for SendSpecialPrices_YN below, so a fresh
    ''' object keeps Nothing until something sets it.
    ''' </summary>
    Public Property CalculateQtyFromPrice_YN As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) Then
                m_CalculateQtyFromPrice_YN = Value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) And String.IsNullOrEmpty(Value) Then
                m_CalculateQtyFromPrice_YN = Value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN) AndAlso
           Not Value.Equals(m_CalculateQtyFromPrice_YN) Then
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SendSpecialPrices_YN) AndAlso
           Not Value.Equals(m_SendSpecialPrices_YN) Then
                m_SendSpecialPrices_YN = Value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Separate from Name_TX. No code in this class links the two columns or copies one into the
    ''' other.
    ''' </summary>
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Name_TX) AndAlso
           Not Value.Equals(m_Store_Name_TX) Then
                m_Store_Name_TX = Value
                NotifyPropertyChanged("Store_Name_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Stored as text, so leading zeros are kept. No format or check-digit test is applied here.
    ''' </summary>
    Public Property UPC_TX As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal Value As String)
            ' Example: field "012345678905" and Value "12345678905" counts as a change, because
            ' the text comparison keeps the leading zero.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso
           Not Value.Equals(m_UPC_TX) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Read-only views of the m_Org fields. Each returns the value as of the last AcceptChanges,
    ''' which LoadDataFromDto calls when Accept is True. Comparing one with its live property shows
    ''' whether that column changed since then.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            ' Nothing until AcceptChanges first runs. The long constructor and GetClone never set
            ' it directly.
            Return m_OrgItem_ID
        End Get
    End Property
    ''' <summary>
    ''' When comparing this with Name_TX, note that String.Equals tells Nothing from "", while the
    ''' VB = operator treats them as equal. The setters follow the second view, so use = or
    ''' String.IsNullOrEmpty to match them.
    ''' </summary>
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalTarget_Margin_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgTarget_Margin_NR
        End Get
    End Property
    Public ReadOnly Property OriginalIngredients_TX() As String
        Get
            Return m_OrgIngredients_TX
        End Get
    End Property
    Public ReadOnly Property OriginalIngredients_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgIngredients_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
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
    Public ReadOnly Property OriginalServing_Size_Name_TX() As String
        Get
            Return m_OrgServing_Size_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalServing_Size_Per_Container_TX() As String
        Get
            Return m_OrgServing_Size_Per_Container_TX
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Custom_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgRef_Custom_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property
    Public ReadOnly Property OriginalTax1_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgTax1_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax2_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgTax2_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax3_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgTax3_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax4_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgTax4_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax5_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgTax5_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax6_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgTax6_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSub_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDeposit_Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDeposit_Item_ID
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property
    Public ReadOnly Property OriginalFract_YN() As String
        Get
            Return m_OrgFract_YN
        End Get
    End Property
    Public ReadOnly Property OriginalColor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgColor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalPrompt_For_Description_YN() As String
        Get
            Return m_OrgPrompt_For_Description_YN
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
    Public ReadOnly Property OriginalDesc_TX() As String
        Get
            Return m_OrgDesc_TX
        End Get
    End Property
    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Unit_CD() As System.Nullable(Of Decimal)
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property
    Public ReadOnly Property OriginalImage_Url_TX() As String
        Get
            Return m_OrgImage_Url_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDiscontinued_YN() As String
        Get
            Return m_OrgDiscontinued_YN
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
    ''' <summary>
    ''' Example: an item accepted at "N" and then ticked reads "N" here and "A" from
    ''' TransmitToScale_YN, so the scale code shows as changed.
    ''' </summary>
    Public ReadOnly Property OriginalTransmitToScale_YN() As String
        Get
            Return m_OrgTransmitToScale_YN
        End Get
    End Property
    Public ReadOnly Property OriginalScale_Desc_TX() As String
        Get
            Return m_OrgScale_Desc_TX
        End Get
    End Property
    Public ReadOnly Property OriginalWrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgWrapped_Tare_Wght_NR
        End Get
    End Property
    Public ReadOnly Property OriginalUnwrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgUnwrapped_Tare_Wght_NR
        End Get
    End Property
    Public ReadOnly Property OriginalForce_Tare_YN() As String
        Get
            Return m_OrgForce_Tare_YN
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
    Public ReadOnly Property OriginalStore_Ingredients_TX() As String
        Get
            Return m_OrgStore_Ingredients_TX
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
    Public ReadOnly Property OriginalLabel_Format2_TX() As String
        Get
            Return m_OrgLabel_Format2_TX
        End Get
    End Property
    Public ReadOnly Property OriginalLabel_Format_TX() As String
        Get
            Return m_OrgLabel_Format_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDesc_Font_Size_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDesc_Font_Size_NR
        End Get
    End Property
    Public ReadOnly Property OriginalIngredient_Font_Size_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgIngredient_Font_Size_NR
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
    Public ReadOnly Property OriginalSerialize_YN() As String
        Get
            Return m_OrgSerialize_YN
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
    Public ReadOnly Property OriginalShipping_Weight_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgShipping_Weight_NR
        End Get
    End Property
    Public ReadOnly Property OriginalShip_Length_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgShip_Length_NR
        End Get
    End Property
    Public ReadOnly Property OriginalShip_Height_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgShip_Height_NR
        End Get
    End Property
    Public ReadOnly Property OriginalShip_Width_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgShip_Width_NR
        End Get
    End Property
    Public ReadOnly Property OriginalSEO_Desc_TX() As String
        Get
            Return m_OrgSEO_Desc_TX
        End Get
    End Property
    Public ReadOnly Property OriginalSEO_Title_TX() As String
        Get
            Return m_OrgSEO_Title_TX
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
    Public ReadOnly Property OriginalDeleteFromScale_YN() As String
        Get
            Return m_OrgDeleteFromScale_YN
        End Get
    End Property
    Public ReadOnly Property OriginalDont_Send_Nutrifacts_YN() As String
        Get
            Return m_OrgDont_Send_Nutrifacts_YN
        End Get
    End Property
    ''' <summary>
    ''' Reflects Dept_Num_ID as of the last AcceptChanges. OldScaleDept has no Original property,
    ''' and nothing links it to this one.
    ''' </summary>
    Public ReadOnly Property OriginalDept_Num_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDept_Num_ID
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
    Public ReadOnly Property OriginalStore_Name_TX() As String
        Get
            Return m_OrgStore_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            ' Last Original property. DtoGUID, IsDeleted and OldScaleDept have no Original view.
            Return m_OrgUPC_TX
        End Get
    End Property
    ''' <summary>
    ''' Boxed Item_ID. It is Nothing while the item has no ID, so several unsaved items all report
    ''' Nothing here. A clone reports the same value as its source, because GetClone copies Item_ID.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Goes through the Item_ID getter. Boxing the nullable gives a plain Decimal when a
            ' value is held, and Nothing when it is not.
            Return Item_ID
        End Get
    End Property

    ' The LoadDataFromDto method will copy data from a Data Transfer object
    ' and load the data in to this object. If Accept is true, then the imported
    ' data is marked as non-changed. If it is false, then the object will look 
    ' like new data was entered.
    Public Sub LoadDataFromDto(ByVal dto As dtoHQItem)
        ' The one-argument form always accepts, so the loaded values also become the originals.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Loads every column through its property, between StartDataLoad and EndDataLoad. Because the
    ''' setters skip unchanged values, loading the same data again raises no notifications for
    ''' columns that already match. Empty text follows the setter rule, so a "" in the dto leaves a
    ''' Nothing field as Nothing. A Nothing in a nullable dto column clears a value already held.
    ''' dto must not be Nothing: the first read from it would throw after StartDataLoad has run and
    ''' before EndDataLoad is reached.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoHQItem, ByVal Accept As Boolean)

        ' Runs before any column is written and is matched by EndDataLoad near the end, so every
        ' setter call below falls between the two base calls.
        MyBase.StartDataLoad()
        ' Assigned before the first read from dto, so m_Dto is already replaced if a later read
        ' throws. GetDto later replaces it again with its own new object.
        m_Dto = dto

        ' Taken from the dto, and GetDto copies it back out, so the same identity survives a load
        ' followed by GetDto.
        DtoGUID = dto.DtoGUID

        ' Only state flag read from the dto. IsInserted and HasChanges on the dto are ignored
        ' here.
        IsDeleted = dto.IsDeleted

        ' A Nothing ID in the dto clears a key this object already holds.
        Item_ID = dto.Item_ID

        ' Example: field "Milk" and dto "" stores "" and raises Name_TX. Field Nothing and dto ""
        ' leaves Nothing and raises nothing.
        Name_TX = dto.Name_TX

        Target_Margin_NR = dto.Target_Margin_NR

        Ingredients_TX = dto.Ingredients_TX

        Ingredients_ID = dto.Ingredients_ID

        Creat_DT = dto.Creat_DT

        Creat_BY = dto.Creat_BY

        Mod_DT = dto.Mod_DT

        Mod_BY = dto.Mod_BY

        Activ_YN = dto.Activ_YN

        Serving_Size_Name_TX = dto.Serving_Size_Name_TX

        Serving_Size_Per_Container_TX = dto.Serving_Size_Per_Container_TX

        Mfg_ID = dto.Mfg_ID

        Category_ID = dto.Category_ID

        Ref_Custom_ID = dto.Ref_Custom_ID

        Tax_YN = dto.Tax_YN

        ' Each slot is loaded on its own, so a dto with Tax1_ID Nothing clears slot one even when
        ' the other slots hold values.
        Tax1_ID = dto.Tax1_ID

        Tax2_ID = dto.Tax2_ID

        Tax3_ID = dto.Tax3_ID

        Tax4_ID = dto.Tax4_ID

        Tax5_ID = dto.Tax5_ID

        Tax6_ID = dto.Tax6_ID

        Sub_Category_ID = dto.Sub_Category_ID

        Deposit_Item_ID = dto.Deposit_Item_ID

        ' A Nothing in the dto clears a code that LoadDefaults set earlier, so the default code
        ' remains after a load only if the dto carries it.
        Ref_Item_CD = dto.Ref_Item_CD

        Fract_YN = dto.Fract_YN

        Color_ID = dto.Color_ID

        Prompt_For_Description_YN = dto.Prompt_For_Description_YN

        Prompt_For_Price_YN = dto.Prompt_For_Price_YN

        POS_Discountable_YN = dto.POS_Discountable_YN

        Variable_Weight_YN = dto.Variable_Weight_YN

        Food_Stamps_YN = dto.Food_Stamps_YN

        Rain_Check_YN = dto.Rain_Check_YN

        Desc_TX = dto.Desc_TX

        Style_TX = dto.Style_TX

        Ref_Unit_CD = dto.Ref_Unit_CD

        Image_Url_TX = dto.Image_Url_TX

        Discontinued_YN = dto.Discontinued_YN

        PLU_TX = dto.PLU_TX

        Override_Desc_YN = dto.Override_Desc_YN

        ' Raw code, so an "A" or "D" in the dto survives the load.
        TransmitToScale_YN = dto.TransmitToScale_YN

        Scale_Desc_TX = dto.Scale_Desc_TX

        Wrapped_Tare_Wght_NR = dto.Wrapped_Tare_Wght_NR

        Unwrapped_Tare_Wght_NR = dto.Unwrapped_Tare_Wght_NR

        Force_Tare_YN = dto.Force_Tare_YN

        Shelf_Life_TX = dto.Shelf_Life_TX

        Product_Life_TX = dto.Product_Life_TX

        Store_Ingredients_TX = dto.Store_Ingredients_TX

        ' Loaded after Name_TX, so the flag coming from the dto cannot affect how Name_TX was
        ' loaded above. No setter reads the flag in any case.
        No_Name_Overwrite_YN = dto.No_Name_Overwrite_YN

        No_Ingredients_Overwrite_YN = dto.No_Ingredients_Overwrite_YN

        Label_Format2_TX = dto.Label_Format2_TX

        Label_Format_TX = dto.Label_Format_TX

        Desc_Font_Size_NR = dto.Desc_Font_Size_NR

        Ingredient_Font_Size_NR = dto.Ingredient_Font_Size_NR

        Update_Base_Case_Costs_YN = dto.Update_Base_Case_Costs_YN

        Auto_Update_Cost_YN = dto.Auto_Update_Cost_YN

        Web_Item_YN = dto.Web_Item_YN

        Serialize_YN = dto.Serialize_YN

        Website_Title_TX = dto.Website_Title_TX

        Website_Handle_TX = dto.Website_Handle_TX

        Shipping_Weight_NR = dto.Shipping_Weight_NR

        Ship_Length_NR = dto.Ship_Length_NR

        Ship_Height_NR = dto.Ship_Height_NR

        Ship_Width_NR = dto.Ship_Width_NR

        SEO_Desc_TX = dto.SEO_Desc_TX

        SEO_Title_TX = dto.SEO_Title_TX

        Web_Desc_TX = dto.Web_Desc_TX

        Depreciation_Item_YN = dto.Depreciation_Item_YN

        Force_Shelf_Life_YN = dto.Force_Shelf_Life_YN

        Force_Product_Life_YN = dto.Force_Product_Life_YN

        DeleteFromScale_YN = dto.DeleteFromScale_YN

        Dont_Send_Nutrifacts_YN = dto.Dont_Send_Nutrifacts_YN

        ' Loads Dept_Num_ID only. OldScaleDept is not filled from the dto.
        Dept_Num_ID = dto.Dept_Num_ID

        CalculateQtyFromPrice_YN = dto.CalculateQtyFromPrice_YN

        SendSpecialPrices_YN = dto.SendSpecialPrices_YN

        Store_Name_TX = dto.Store_Name_TX

        ' Last column load. DtoGUID and IsDeleted were set first, so every dto value is in place
        ' before EndDataLoad runs.
        UPC_TX = dto.UPC_TX

        ' EndDataLoad runs before AcceptChanges, so the originals are taken only once every column
        ' is in place.
        MyBase.EndDataLoad()
        ' With Accept False the originals keep their earlier values, so every loaded column that
        ' differs from them shows as changed against its Original property.
        If Accept Then
            ' Accepting here copies the loaded values into the originals but leaves the Old
            ' snapshot untouched. If an edit was open, a later CancelEdit rolls the load back to
            ' the values held when that edit began.
            AcceptChanges()
        End If
        ' Runs for both values of Accept, after this item's own columns and originals are settled.
        LoadDataInChildDtos()
    End Sub

    ' The GetDto method returns the data from the current object
    ' in a Data Object called "dtoHQItem".
    Public Function GetDto() As dtoHQItem
        ' A new dto is built on every call. A dto returned earlier does not see later changes, and
        ' m_Dto now refers to this new one.
        m_Dto = New dtoHQItem()

        ' Copies the identity unchanged, so a round trip through LoadDataFromDto and GetDto keeps
        ' it. A clone carries a different one, because GetClone makes a new Guid.
        m_Dto.DtoGUID = DtoGUID

        ' Copy the base dto object properties
        ' to the dto object.
        m_Dto.IsDeleted = IsDeleted

        ' IsInserted takes precedence over HasChanges. A new item with edits is sent with
        ' IsInserted only, and HasChanges stays at the dto's default. An unchanged stored item
        ' sets neither flag.
        If IsInserted Then
            ' A deleted new item still gets IsInserted, because IsDeleted is copied separately
            ' above and does not take part in this choice.
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            ' Example: a stored item with one edited column is sent with HasChanges True and
            ' IsInserted left at the dto default.
            m_Dto.HasChanges = True
        End If


        ' Make a copy of all the 
        ' property data.

        m_Dto.Item_ID = Item_ID

        ' Values are read through the getters, which return the fields unchanged, so empty text is
        ' sent in whichever form it is held, Nothing or "".
        m_Dto.Name_TX = Name_TX

        m_Dto.Target_Margin_NR = Target_Margin_NR

        m_Dto.Ingredients_TX = Ingredients_TX

        m_Dto.Ingredients_ID = Ingredients_ID

        ' Sent with whatever Kind the field holds. No conversion to universal or local time is
        ' made here.
        m_Dto.Creat_DT = Creat_DT

        m_Dto.Creat_BY = Creat_BY

        m_Dto.Mod_DT = Mod_DT

        m_Dto.Mod_BY = Mod_BY

        m_Dto.Activ_YN = Activ_YN

        m_Dto.Serving_Size_Name_TX = Serving_Size_Name_TX

        m_Dto.Serving_Size_Per_Container_TX = Serving_Size_Per_Container_TX

        m_Dto.Mfg_ID = Mfg_ID

        m_Dto.Category_ID = Category_ID

        m_Dto.Ref_Custom_ID = Ref_Custom_ID

        m_Dto.Tax_YN = Tax_YN

        m_Dto.Tax1_ID = Tax1_ID

        m_Dto.Tax2_ID = Tax2_ID

        m_Dto.Tax3_ID = Tax3_ID

        m_Dto.Tax4_ID = Tax4_ID

        m_Dto.Tax5_ID = Tax5_ID

        m_Dto.Tax6_ID = Tax6_ID

        m_Dto.Sub_Category_ID = Sub_Category_ID

        m_Dto.Deposit_Item_ID = Deposit_Item_ID

        m_Dto.Ref_Item_CD = Ref_Item_CD

        m_Dto.Fract_YN = Fract_YN

        m_Dto.Color_ID = Color_ID

        m_Dto.Prompt_For_Description_YN = Prompt_For_Description_YN

        m_Dto.Prompt_For_Price_YN = Prompt_For_Price_YN

        m_Dto.POS_Discountable_YN = POS_Discountable_YN

        m_Dto.Variable_Weight_YN = Variable_Weight_YN

        m_Dto.Food_Stamps_YN = Food_Stamps_YN

        m_Dto.Rain_Check_YN = Rain_Check_YN

        m_Dto.Desc_TX = Desc_TX

        m_Dto.Style_TX = Style_TX

        ' Sent as a decimal, matching the dto column type, with no lookup or conversion of the
        ' code.
        m_Dto.Ref_Unit_CD = Ref_Unit_CD

        m_Dto.Image_Url_TX = Image_Url_TX

        m_Dto.Discontinued_YN = Discontinued_YN

        m_Dto.PLU_TX = PLU_TX

        m_Dto.Override_Desc_YN = Override_Desc_YN

        ' The raw four-state code is sent, not the two-state TransmitToScale_YDN view.
        m_Dto.TransmitToScale_YN = TransmitToScale_YN

        m_Dto.Scale_Desc_TX = Scale_Desc_TX

        m_Dto.Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR

        m_Dto.Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR

        m_Dto.Force_Tare_YN = Force_Tare_YN

        m_Dto.Shelf_Life_TX = Shelf_Life_TX

        m_Dto.Product_Life_TX = Product_Life_TX

        m_Dto.Store_Ingredients_TX = Store_Ingredients_TX

        m_Dto.No_Name_Overwrite_YN = No_Name_Overwrite_YN

        m_Dto.No_Ingredients_Overwrite_YN = No_Ingredients_Overwrite_YN

        m_Dto.Label_Format2_TX = Label_Format2_TX

        m_Dto.Label_Format_TX = Label_Format_TX

        m_Dto.Desc_Font_Size_NR = Desc_Font_Size_NR

        m_Dto.Ingredient_Font_Size_NR = Ingredient_Font_Size_NR

        m_Dto.Update_Base_Case_Costs_YN = Update_Base_Case_Costs_YN

        m_Dto.Auto_Update_Cost_YN = Auto_Update_Cost_YN

        m_Dto.Web_Item_YN = Web_Item_YN

        m_Dto.Serialize_YN = Serialize_YN

        m_Dto.Website_Title_TX = Website_Title_TX

        m_Dto.Website_Handle_TX = Website_Handle_TX

        m_Dto.Shipping_Weight_NR = Shipping_Weight_NR

        m_Dto.Ship_Length_NR = Ship_Length_NR

        m_Dto.Ship_Height_NR = Ship_Height_NR

        m_Dto.Ship_Width_NR = Ship_Width_NR

        m_Dto.SEO_Desc_TX = SEO_Desc_TX

        m_Dto.SEO_Title_TX = SEO_Title_TX

        m_Dto.Web_Desc_TX = Web_Desc_TX

        m_Dto.Depreciation_Item_YN = Depreciation_Item_YN

        m_Dto.Force_Shelf_Life_YN = Force_Shelf_Life_YN

        m_Dto.Force_Product_Life_YN = Force_Product_Life_YN

        m_Dto.DeleteFromScale_YN = DeleteFromScale_YN

        m_Dto.Dont_Send_Nutrifacts_YN = Dont_Send_Nutrifacts_YN

        m_Dto.Dept_Num_ID = Dept_Num_ID

        m_Dto.CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN

        m_Dto.SendSpecialPrices_YN = SendSpecialPrices_YN

        m_Dto.Store_Name_TX = Store_Name_TX

        ' Last column copied. GetChildDtos runs only after all of this item's own values are on
        ' the new dto.
        m_Dto.UPC_TX = UPC_TX

        ' Get data for any children objects
        ' merging their data into their 
        ' DTO objects.
        GetChildDtos()

        Return m_Dto

    End Function

    ' Create a copy of this object with a new DtoGUID.
    Public Function GetClone() As HQItem
        ' The new object runs LoadNew, then every column is set through its property, so the clone
        ' raises change notifications and is not accepted afterwards. Its Original properties
        ' therefore do not match its columns. Item_ID is copied, so the clone carries the same key
        ' as this item. IsDeleted, the Original values, the Old snapshot, ParentList and
        ' OldScaleDept are not copied. Text columns that hold "" arrive as Nothing, because the
        ' clone's fields start as Nothing and the setter ignores a move from one empty value to
        ' another.
        Return New HQItem() With {.DtoGUID = Guid.NewGuid(),
                .Item_ID = Item_ID,
                .Name_TX = Name_TX,
                .Target_Margin_NR = Target_Margin_NR,
                .Ingredients_TX = Ingredients_TX,
                .Ingredients_ID = Ingredients_ID,
                .Creat_DT = Creat_DT,
                .Creat_BY = Creat_BY,
                .Mod_DT = Mod_DT,
                .Mod_BY = Mod_BY,
                .Activ_YN = Activ_YN,
                .Serving_Size_Name_TX = Serving_Size_Name_TX,
                .Serving_Size_Per_Container_TX = Serving_Size_Per_Container_TX,
                .Mfg_ID = Mfg_ID,
                .Category_ID = Category_ID,
                .Ref_Custom_ID = Ref_Custom_ID,
                .Tax_YN = Tax_YN,
                .Tax1_ID = Tax1_ID,
                .Tax2_ID = Tax2_ID,
                .Tax3_ID = Tax3_ID,
                .Tax4_ID = Tax4_ID,
                .Tax5_ID = Tax5_ID,
                .Tax6_ID = Tax6_ID,
                .Sub_Category_ID = Sub_Category_ID,
                .Deposit_Item_ID = Deposit_Item_ID,
                .Ref_Item_CD = Ref_Item_CD,
                .Fract_YN = Fract_YN,
                .Color_ID = Color_ID,
                .Prompt_For_Description_YN = Prompt_For_Description_YN,
                .Prompt_For_Price_YN = Prompt_For_Price_YN,
                .POS_Discountable_YN = POS_Discountable_YN,
                .Variable_Weight_YN = Variable_Weight_YN,
                .Food_Stamps_YN = Food_Stamps_YN,
                .Rain_Check_YN = Rain_Check_YN,
                .Desc_TX = Desc_TX,
                .Style_TX = Style_TX,
                .Ref_Unit_CD = Ref_Unit_CD,
                .Image_Url_TX = Image_Url_TX,
                .Discontinued_YN = Discontinued_YN,
                .PLU_TX = PLU_TX,
                .Override_Desc_YN = Override_Desc_YN,
                .TransmitToScale_YN = TransmitToScale_YN,
                .Scale_Desc_TX = Scale_Desc_TX,
                .Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR,
                .Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR,
                .Force_Tare_YN = Force_Tare_YN,
                .Shelf_Life_TX = Shelf_Life_TX,
                .Product_Life_TX = Product_Life_TX,
                .Store_Ingredients_TX = Store_Ingredients_TX,
                .No_Name_Overwrite_YN = No_Name_Overwrite_YN,
                .No_Ingredients_Overwrite_YN = No_Ingredients_Overwrite_YN,
                .Label_Format2_TX = Label_Format2_TX,
                .Label_Format_TX = Label_Format_TX,
                .Desc_Font_Size_NR = Desc_Font_Size_NR,
                .Ingredient_Font_Size_NR = Ingredient_Font_Size_NR,
                .Update_Base_Case_Costs_YN = Update_Base_Case_Costs_YN,
                .Auto_Update_Cost_YN = Auto_Update_Cost_YN,
                .Web_Item_YN = Web_Item_YN,
                .Serialize_YN = Serialize_YN,
                .Website_Title_TX = Website_Title_TX,
                .Website_Handle_TX = Website_Handle_TX,
                .Shipping_Weight_NR = Shipping_Weight_NR,
                .Ship_Length_NR = Ship_Length_NR,
                .Ship_Height_NR = Ship_Height_NR,
                .Ship_Width_NR = Ship_Width_NR,
                .SEO_Desc_TX = SEO_Desc_TX,
                .SEO_Title_TX = SEO_Title_TX,
                .Web_Desc_TX = Web_Desc_TX,
                .Depreciation_Item_YN = Depreciation_Item_YN,
                .Force_Shelf_Life_YN = Force_Shelf_Life_YN,
                .Force_Product_Life_YN = Force_Product_Life_YN,
                .DeleteFromScale_YN = DeleteFromScale_YN,
                .Dont_Send_Nutrifacts_YN = Dont_Send_Nutrifacts_YN,
                .Dept_Num_ID = Dept_Num_ID,
                .CalculateQtyFromPrice_YN = CalculateQtyFromPrice_YN,
                .SendSpecialPrices_YN = SendSpecialPrices_YN,
                .Store_Name_TX = Store_Name_TX,
                .UPC_TX = UPC_TX
            }
    End Function
End Class
