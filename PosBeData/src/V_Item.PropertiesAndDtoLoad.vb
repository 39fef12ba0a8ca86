Imports System.Data.Common
Imports System.Data.SQLite
Imports GalriVik
Imports PosCommon
Imports System.ComponentModel


Partial Public Class V_Item
    Inherits GalriVik.BaseBizDataObject

#Region "Public Properties"


    ''' <summary>
    ''' Raises a notification only on a real change, and treats Nothing and "" as the same empty
    ''' value. Field Nothing, value "Y": stores "Y" and notifies. Field "Y", value "": stores ""
    ''' and notifies. Field "", value Nothing: stores nothing and does not notify, so the field
    ''' keeps "".
    ''' </summary>
    Public Property Show_Description_On_Invoice_YN As String
        Get
            ' Returns the field exactly as it was last stored. An empty value can therefore come
            ' back as either Nothing or "", depending on which one the setter received. A caller
            ' testing for empty should use String.IsNullOrEmpty rather than comparing with one of
            ' the two.
            Return m_Show_Description_On_Invoice_YN
        End Get
        Set(value As String)
            ' Empty to non-empty. Both operands of And are evaluated, but both go through
            ' String.IsNullOrEmpty, so Nothing on either side cannot throw.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Show_Description_On_Invoice_YN) Then
                ' The field is written before NotifyPropertyChanged runs. Any handler that reads
                ' the property during the notification already sees the new value rather than the
                ' old one.
                m_Show_Description_On_Invoice_YN = value
                ' The name is passed as a literal string and must match the property name exactly.
                ' Renaming the property without changing this text would keep sending
                ' notifications under the old name.
                NotifyPropertyChanged("Show_Description_On_Invoice_YN")
            ElseIf Not String.IsNullOrEmpty(m_Show_Description_On_Invoice_YN) And String.IsNullOrEmpty(value) Then
                ' Non-empty to empty. The empty value is stored as given, so the field can end
                ' up as either Nothing or "".
                m_Show_Description_On_Invoice_YN = value
                ' Field "Y", value Nothing: the first branch fails because value is empty, and
                ' this branch matches because the field is non-empty. Nothing is stored and one
                ' notification is raised.
                NotifyPropertyChanged("Show_Description_On_Invoice_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
                         Not String.IsNullOrEmpty(m_Show_Description_On_Invoice_YN) AndAlso
                         Not value.Equals(m_Show_Description_On_Invoice_YN) Then
                ' Reached only when both sides are non-empty, so value.Equals never runs on
                ' Nothing. The compare is ordinal and case-sensitive, so "Y" to "y" counts as
                ' a change and notifies.
                m_Show_Description_On_Invoice_YN = value
                ' Field "Y", value "N": the first two branches fail because neither side is empty,
                ' so this branch stores "N" and notifies once. Since the branches are exclusive,
                ' one set raises at most one notification.
                NotifyPropertyChanged("Show_Description_On_Invoice_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Show_Description_On_Invoice_YN. Nothing and "" count as equal, any
    ''' other difference (including case) stores the value and notifies, and a repeated value
    ''' does nothing.
    ''' </summary>
    Public Property Auto_Expand_Kit_YN As String
        Get
            ' Like the other flag getter, it hands back Nothing or "" unchanged. A check such as
            ' Auto_Expand_Kit_YN = "Y" is False for both empty forms.
            Return m_Auto_Expand_Kit_YN
        End Get
        Set(value As String)
            ' Empty to non-empty. Both operands of And are evaluated, and both go through
            ' String.IsNullOrEmpty, so Nothing cannot throw here.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Auto_Expand_Kit_YN) Then
                ' Field Nothing, value "N": stores "N" and notifies. The setter does not limit the
                ' value to "Y" or "N", so any non-empty string is accepted the same way.
                m_Auto_Expand_Kit_YN = value
                NotifyPropertyChanged("Auto_Expand_Kit_YN")
            ElseIf Not String.IsNullOrEmpty(m_Auto_Expand_Kit_YN) And String.IsNullOrEmpty(value) Then
                ' Non-empty to empty. The given empty value (Nothing or "") is stored as is.
                m_Auto_Expand_Kit_YN = value
                ' Field "Y", value "": stores "" and notifies. A following set to Nothing then
                ' matches no branch, so the field stays "" and no second notification is raised.
                NotifyPropertyChanged("Auto_Expand_Kit_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
                         Not String.IsNullOrEmpty(m_Auto_Expand_Kit_YN) AndAlso
                         Not value.Equals(m_Auto_Expand_Kit_YN) Then
                ' Both sides are non-empty here, so value.Equals cannot run on Nothing. Field
                ' "N", value "N": no store and no notification.
                m_Auto_Expand_Kit_YN = value
                ' This is the only branch that compares contents, and it uses case-sensitive
                ' Equals. Field "Y", value "y" stores "y" and notifies, even though both hold the
                ' same letter.
                NotifyPropertyChanged("Auto_Expand_Kit_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' The Original getters have no setter. Each returns its m_Org field as it stands, so
    ''' comparing a property with its Original counterpart shows whether the current value
    ''' differs from the one held there.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID As Decimal?
        Get
            ' In VB, comparing two Decimal? values with = or <> gives Nothing when either side is
            ' Nothing, and an If treats that as False. So a test written that way misses a change
            ' from Nothing to 5. Nullable.Equals returns False for that pair and does catch it.
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX As String
        Get
            ' For the String Originals, VB's = operator treats Nothing and "" as equal, while
            ' String.Equals does not. Choose one on purpose when checking whether Name_TX changed,
            ' because the two tests disagree when one side is Nothing and the other is "".
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDesc_TX As String
        Get
            Return m_OrgDesc_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID As Decimal?
        Get
            ' OriginalDept_ID and OriginalDept are separate fields, one Decimal? and one String. A
            ' check on one of them says nothing about the other.
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID As Decimal?
        Get
            ' OriginalCategory_ID and OriginalSub_Category_ID are independent Decimal? values.
            ' Nothing here links them, so a sub-category id can be present while the category id
            ' is Nothing.
            Return m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID As Decimal?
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

    Public ReadOnly Property OriginalRef_Unit_CD As Decimal?
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property

    Public ReadOnly Property OriginalColor_ID As Decimal?
        Get
            Return m_OrgColor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_ID As Decimal?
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
            ' The YN Originals are plain strings with no check of their contents in these getters.
            ' Any text, or an empty value, is returned as held.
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

    Public ReadOnly Property OriginalCreateName As String
        Get
            Return m_OrgCreateName
        End Get
    End Property


    Public ReadOnly Property OriginalModName As String
        Get
            Return m_OrgModName
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As Date?
        Get
            ' The same Nothing rule applies to Date?. Creat_DT = OriginalCreat_DT yields Nothing
            ' rather than True or False when either date is Nothing, and If reads that as False.
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As Date?
        Get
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

    Public ReadOnly Property OriginalReg_Price_NR As Decimal?
        Get
            ' The price Originals are Decimal?, and nothing here rounds them. 1.5 and 1.50 are
            ' equal Decimal values even though they print differently, so compare them as numbers,
            ' not as text.
            Return m_OrgReg_Price_NR
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_NR As Decimal?
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalPriceChange_DT As Date?
        Get
            Return m_OrgPriceChange_DT
        End Get
    End Property

    Public ReadOnly Property OriginalPriceEnd_DT As Date?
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

    Public ReadOnly Property OriginalRef_Custom_ID As Decimal?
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

    Public ReadOnly Property OriginalInvatron_Code_TX As String
        Get
            Return m_OrgInvatron_Code_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_Type_Name_TX As String
        Get
            Return m_OrgMfg_Type_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_Type_CD As Decimal?
        Get
            Return m_OrgMfg_Type_CD
        End Get
    End Property

    Public ReadOnly Property OriginalDeposit_Item_ID As Decimal?
        Get
            Return m_OrgDeposit_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax1_ID As Decimal?
        Get
            ' Tax1_ID to Tax6_ID each have their own Original. A change must be checked slot by
            ' slot, and swapping two tax ids between slots makes both slots differ from their
            ' Originals.
            Return m_OrgTax1_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax2_ID As Decimal?
        Get
            Return m_OrgTax2_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax3_ID As Decimal?
        Get
            Return m_OrgTax3_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax4_ID As Decimal?
        Get
            Return m_OrgTax4_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax5_ID As Decimal?
        Get
            Return m_OrgTax5_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax6_ID As Decimal?
        Get
            Return m_OrgTax6_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDeposit_Item_Name_TX As String
        Get
            Return m_OrgDeposit_Item_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Qty_NR As Decimal?
        Get
            Return m_OrgInventory_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalAverage_Margin_Cost_NR As Decimal?
        Get
            Return m_OrgAverage_Margin_Cost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCatalog_Margin_Cost_NR As Decimal?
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

    Public ReadOnly Property OriginalDeleteFromScale_YN As String
        Get
            Return m_OrgDeleteFromScale_YN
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

    Public ReadOnly Property OriginalWrapped_Tare_Wght_NR As Decimal?
        Get
            Return m_OrgWrapped_Tare_Wght_NR
        End Get
    End Property

    Public ReadOnly Property OriginalUnwrapped_Tare_Wght_NR As Decimal?
        Get
            Return m_OrgUnwrapped_Tare_Wght_NR
        End Get
    End Property

    Public ReadOnly Property OriginalIngredients_TX As String
        Get
            Return m_OrgIngredients_TX
        End Get
    End Property

    Public ReadOnly Property OriginalIngredients_ID As Decimal?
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

    Public ReadOnly Property OriginalDesc_Font_Size_NR As Decimal?
        Get
            Return m_OrgDesc_Font_Size_NR
        End Get
    End Property

    Public ReadOnly Property OriginalIngredient_Font_Size_NR As Decimal?
        Get
            Return m_OrgIngredient_Font_Size_NR
        End Get
    End Property

    Public ReadOnly Property OriginalDept_Num_ID As Decimal?
        Get
            Return m_OrgDept_Num_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTarget_Margin_NR As Decimal?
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

    Public ReadOnly Property OriginalWeb_Deactivate_YN As String
        Get
            Return m_OrgWeb_Deactivate_YN
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Web_Category_ID As Decimal?
        Get
            Return m_OrgRef_Web_Category_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPrompt_For_Description_YN As String
        Get
            Return m_OrgPrompt_For_Description_YN
        End Get
    End Property

    Public ReadOnly Property OriginalServing_Size_Per_Container_TX As String
        Get
            Return m_OrgServing_Size_Per_Container_TX
        End Get
    End Property

    Public ReadOnly Property OriginalServing_Size_Name_TX As String
        Get
            Return m_OrgServing_Size_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLabel_Format2_TX As String
        Get
            Return m_OrgLabel_Format2_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Link_ID As Decimal?
        Get
            Return m_OrgWeb_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSerialize_YN As String
        Get
            Return m_OrgSerialize_YN
        End Get
    End Property

    Public ReadOnly Property OriginalMaster_Mfg_Template_ID As Decimal?
        Get
            Return m_OrgMaster_Mfg_Template_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLastCount_DT As Date?
        Get
            ' Date comparison includes the time of day. Two LastCount_DT values on the same day
            ' but at different times are unequal.
            Return m_OrgLastCount_DT
        End Get
    End Property

    Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT As Date?
        Get
            Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
        End Get
    End Property

    Public ReadOnly Property OriginalPrimaryCaseOrder_Qty As Decimal?
        Get
            Return m_OrgPrimaryCaseOrder_Qty
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Inventory_Item_ID As String
        Get
            Return m_OrgWeb_Inventory_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWebsite_Title_TX As String
        Get
            Return m_OrgWebsite_Title_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWebsite_Handle_TX As String
        Get
            Return m_OrgWebsite_Handle_TX
        End Get
    End Property

    Public ReadOnly Property OriginalShipping_Weight_NR As Decimal?
        Get
            Return m_OrgShipping_Weight_NR
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Web_Template_ID As Decimal?
        Get
            Return m_OrgRef_Web_Template_ID
        End Get
    End Property

    Public ReadOnly Property OriginalShip_Length_NR As Decimal?
        Get
            Return m_OrgShip_Length_NR
        End Get
    End Property

    Public ReadOnly Property OriginalShip_Width_NR As Decimal?
        Get
            Return m_OrgShip_Width_NR
        End Get
    End Property

    Public ReadOnly Property OriginalShip_Height_NR As Decimal?
        Get
            Return m_OrgShip_Height_NR
        End Get
    End Property

    Public ReadOnly Property OriginalSEO_Title_TX As String
        Get
            Return m_OrgSEO_Title_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSEO_Desc_TX As String
        Get
            Return m_OrgSEO_Desc_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Desc_TX As String
        Get
            Return m_OrgWeb_Desc_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDepreciation_Item_YN As String
        Get
            Return m_OrgDepreciation_Item_YN
        End Get
    End Property

    Public ReadOnly Property OriginalForce_Shelf_Life_YN As String
        Get
            Return m_OrgForce_Shelf_Life_YN
        End Get
    End Property

    Public ReadOnly Property OriginalForce_Product_Life_YN As String
        Get
            Return m_OrgForce_Product_Life_YN
        End Get
    End Property

    Public ReadOnly Property OriginalTax_Category_Code_ID As Decimal?
        Get
            Return m_OrgTax_Category_Code_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Tax_CD As String
        Get
            Return m_OrgRef_Tax_CD
        End Get
    End Property

    Public ReadOnly Property OriginalCode_Name_TX As String
        Get
            Return m_OrgCode_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDont_Send_Nutrifacts_YN As String
        Get
            Return m_OrgDont_Send_Nutrifacts_YN
        End Get
    End Property

    Public ReadOnly Property OriginalStore_Catalog_ID As Decimal?
        Get
            Return m_OrgStore_Catalog_ID
        End Get
    End Property

    Public ReadOnly Property OriginalParent_Item_ID As Decimal?
        Get
            Return m_OrgParent_Item_ID
        End Get
    End Property

    ''' <summary>
    ''' When comparing this with Show_Description_On_Invoice_YN, Nothing and "" are unequal
    ''' under String.Equals, even though the setter treats them as the same.
    ''' </summary>
    Public ReadOnly Property OriginalShow_Description_On_Invoice_YN As String
        Get
            ' VB's = operator, by contrast, does treat Nothing and "" as equal. On empty values,
            ' OriginalShow_Description_On_Invoice_YN = Show_Description_On_Invoice_YN agrees with
            ' the setter where String.Equals does not.
            Return m_OrgShow_Description_On_Invoice_YN
        End Get
    End Property

    ''' <summary>
    ''' When comparing this with Auto_Expand_Kit_YN, Nothing and "" are unequal under
    ''' String.Equals, even though the setter treats them as the same.
    ''' </summary>
    Public ReadOnly Property OriginalAuto_Expand_Kit_YN As String
        Get
            ' On case, String.Equals treats "n" and "N" as different. That matches the setter,
            ' which also stores and notifies on a change of case alone.
            Return m_OrgAuto_Expand_Kit_YN
        End Get
    End Property

#End Region


    ''' <summary>
    ''' The base class gets its primary key from Item_ID, returned as Object.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Item_ID is read on each call, so this key follows later changes to Item_ID. Inside
            ' LoadDataFromDto the key is already set by the time the other field setters run.
            Return Item_ID
        End Get
    End Property

    ''' <summary>
    ''' Shorthand that loads and always accepts the changes.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As PosCommon.dtoV_Item)
        ' Always passes True, so every caller of this overload gets the loaded values accepted. To
        ' keep them as pending changes, call the two-argument overload with False.
        Call LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing, because the first member read below would throw. When Accept is
    ''' False, AcceptChanges is skipped, but child loading still runs.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As PosCommon.dtoV_Item, Accept As Boolean)
        ' Every assignment below goes through the public property setters, between
        ' StartDataLoad and EndDataLoad. Add new fields between these two calls.
        Call StartDataLoad()

        ' The dto reference is kept in m_Dto before any field is assigned.
        m_Dto = dto
        ' Copied straight from the dto with no check, as is the deleted flag on the next line.
        ' Neither is derived from the field values below.
        DtoGUID = dto.DtoGUID
        ' A dto marked deleted is still loaded field by field and still reaches EndDataLoad,
        ' AcceptChanges and child loading. Nothing in this method branches on IsDeleted.
        IsDeleted = dto.IsDeleted
        ' PkId returns this value, so the key is set before the remaining fields.
        Item_ID = dto.Item_ID
        ' From here on, each line copies one dto member into the property of the same name. There
        ' is no trimming, defaulting or conversion in this method, so a Nothing in the dto is
        ' passed to the setter as Nothing.
        Name_TX = dto.Name_TX

        ' Desc_TX is assigned here with no link to Show_Description_On_Invoice_YN. That flag is
        ' set near the end and follows its own change rules.
        Desc_TX = dto.Desc_TX
        ' Id and name pairs such as Dept_ID and Dept are copied as separate members with no lookup
        ' between them. A dto whose id and name disagree loads both as given.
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
        ' Audit values such as Creat_BY, Creat_DT, Mod_BY and Mod_DT are copied from the dto, not
        ' set here. Loading therefore records neither who loaded the object nor when.
        Creat_BY = dto.Creat_BY
        CreateName = dto.CreateName
        ModName = dto.ModName
        Creat_DT = dto.Creat_DT
        Mod_BY = dto.Mod_BY
        Mod_DT = dto.Mod_DT
        Activ_YN = dto.Activ_YN
        ' UPC_TX and UPC are separate dto members copied to separate properties, as are PLU and
        ' PLU_TX further down. Loading one does not fill the other.
        UPC_TX = dto.UPC_TX
        Color = dto.Color
        ItemType = dto.ItemType
        Dept = dto.Dept
        Category = dto.Category
        Sub_Category = dto.Sub_Category
        ' Price values come across unchanged. Reg_Price_NR and Amnt_NR are set independently, and
        ' nothing checks that one relates to the other or that PriceEnd_DT falls after
        ' PriceChange_DT.
        Reg_Price_NR = dto.Reg_Price_NR
        Amnt_NR = dto.Amnt_NR
        PriceChange_DT = dto.PriceChange_DT
        PriceEnd_DT = dto.PriceEnd_DT
        Mix_Name_TX = dto.Mix_Name_TX
        UPC = dto.UPC
        PLU = dto.PLU
        AutoSku = dto.AutoSku
        Ref_Custom_ID = dto.Ref_Custom_ID
        Custom = dto.Custom
        Unit_Name_TX = dto.Unit_Name_TX
        Invatron_Code_TX = dto.Invatron_Code_TX
        Mfg_Type_Name_TX = dto.Mfg_Type_Name_TX
        Mfg_Type_CD = dto.Mfg_Type_CD
        Deposit_Item_ID = dto.Deposit_Item_ID
        ' The six tax slots are copied one by one in order. A dto with Tax3_ID set and Tax1_ID
        ' empty loads exactly that way, because the slots are not packed.
        Tax1_ID = dto.Tax1_ID
        Tax2_ID = dto.Tax2_ID
        Tax3_ID = dto.Tax3_ID
        Tax4_ID = dto.Tax4_ID
        Tax5_ID = dto.Tax5_ID
        Tax6_ID = dto.Tax6_ID
        Deposit_Item_Name_TX = dto.Deposit_Item_Name_TX
        ' The inventory quantity and the two margin costs are taken from the dto as they are. None
        ' of them is recalculated during the load.
        Inventory_Qty_NR = dto.Inventory_Qty_NR
        Average_Margin_Cost_NR = dto.Average_Margin_Cost_NR
        Catalog_Margin_Cost_NR = dto.Catalog_Margin_Cost_NR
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
        Desc_Font_Size_NR = dto.Desc_Font_Size_NR
        Ingredient_Font_Size_NR = dto.Ingredient_Font_Size_NR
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
        Web_Deactivate_YN = dto.Web_Deactivate_YN
        Ref_Web_Category_ID = dto.Ref_Web_Category_ID
        Prompt_For_Description_YN = dto.Prompt_For_Description_YN
        Serving_Size_Per_Container_TX = dto.Serving_Size_Per_Container_TX
        Serving_Size_Name_TX = dto.Serving_Size_Name_TX
        Label_Format2_TX = dto.Label_Format2_TX
        ' Any property left out of this list keeps whatever it held before the call. Reloading an
        ' object from a second dto can therefore leave a stale value if a member is missed here.
        Web_Link_ID = dto.Web_Link_ID
        Serialize_YN = dto.Serialize_YN
        Master_Mfg_Template_ID = dto.Master_Mfg_Template_ID
        LastCount_DT = dto.LastCount_DT
        StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT
        PrimaryCaseOrder_Qty = dto.PrimaryCaseOrder_Qty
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
        Force_Shelf_Life_YN = dto.Force_Shelf_Life_YN
        Force_Product_Life_YN = dto.Force_Product_Life_YN
        Tax_Category_Code_ID = dto.Tax_Category_Code_ID
        Ref_Tax_CD = dto.Ref_Tax_CD
        Code_Name_TX = dto.Code_Name_TX
        Dont_Send_Nutrifacts_YN = dto.Dont_Send_Nutrifacts_YN
        Store_Catalog_ID = dto.Store_Catalog_ID
        ' Parent_Item_ID is copied like any other value. This method does not load the parent, and
        ' it does not reject a value equal to Item_ID.
        Parent_Item_ID = dto.Parent_Item_ID
        ' These two go through the change-tracking setters above. A dto value of "" does not
        ' replace Nothing in the field (or the reverse), while a value that differs only in
        ' case does replace it.
        Show_Description_On_Invoice_YN = dto.Show_Description_On_Invoice_YN
        ' Field "Y" from an earlier load and a dto value of Nothing: the setter stores Nothing and
        ' notifies, so reloading does clear a set flag. Only the Nothing to "" and "" to Nothing
        ' cases are ignored.
        Auto_Expand_Kit_YN = dto.Auto_Expand_Kit_YN

        ' EndDataLoad must come before AcceptChanges, so the accept sees the complete set of
        ' loaded values.
        Call EndDataLoad()
        ' This single-line If makes only AcceptChanges conditional. With Accept False, the loaded
        ' values are set but not accepted, and the method still goes on to child loading.
        If Accept Then AcceptChanges()

        ' Runs whether or not Accept is set. When Accept is True, it runs after AcceptChanges,
        ' so child loading starts from the accepted parent state.
        LoadDataInChildDtos()

    End Sub

End Class
