Imports PosCommon
Imports GalriVik

''' <summary>
''' Editable record for one scale item. Each value is kept three times: in the current field, in an
''' m_Old copy taken by BeginEdit for CancelEdit, and in an m_Org copy taken by AcceptChanges that
''' the Original properties expose. A new field must be added to all three sets and to several
''' methods: the long constructor, AcceptChanges, BeginEdit, CancelEdit, both LoadDataFromDto
''' overloads, GetDto and GetClone. Otherwise it drops out of undo, the baseline or transfer without
''' any error.
''' </summary>
Public Class V_ScaleItems
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identifier shared with the transfer object. GetDto passes it on unchanged, and GetClone
    ''' gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds either the DTO last passed to LoadDataFromDto or the one last built by GetDto,
    ''' whichever ran later.
    ''' </summary>
    Private m_Dto As dtoV_ScaleItems

    ''' <summary>
    ''' Current values. The property setters write here and raise NotifyPropertyChanged. The long
    ''' constructor and CancelEdit write these fields directly and raise nothing.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The item name that Validate checks while Override_Desc_YN holds anything other than "Y". The
    ''' setter can leave this field as "" rather than Nothing, and Validate treats those two states
    ''' differently.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Ref_Item_CD As String
    Private m_Image_Url_TX As String
    ''' <summary>
    ''' The _YN fields hold plain text, not Booleans. The setters compare them with ordinal,
    ''' case-sensitive equality, so changing "y" to "Y" stores the new text and raises a
    ''' notification.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Activ_YN As String
    ''' <summary>
    ''' m_UPC_TX and m_UPC are separate values, and each travels on its own through the constructor,
    ''' the edit methods, the DTO methods and GetClone. Only UPC has a rule in Validate and a place
    ''' in the required list. UPC_TX is carried with no check.
    ''' </summary>
    Private m_UPC_TX As String
    Private m_UPC As String
    Private m_Color As String
    Private m_ItemType As String
    ''' <summary>
    ''' Validate reads this on every call, whatever property name it is given, to choose whether
    ''' Scale_Desc_TX or Name_TX is checked.
    ''' </summary>
    Private m_Override_Desc_YN As String
    Private m_Scale_Desc_TX As String
    ''' <summary>
    ''' The tare weights have no rule in this class's Validate, so Nothing, zero and negative values
    ''' are all kept as given.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Ingredients_TX As String
    Private m_Dept_Num_ID As Nullable(Of Decimal)
    Private m_Ingredients_ID As Nullable(Of Decimal)
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Invatron_Code_TX As String
    Private m_Discontinued_YN As String
    ''' <summary>
    ''' Gates the PLU rules in Validate. Only the exact texts "A" and "Y" turn them on.
    ''' </summary>
    Private m_TransmitToScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    Private m_Custom As String
    Private m_Unit_Name_TX As String
    Private m_Deposit_Item_ID As Nullable(Of Decimal)
    Private m_Tax1_ID As Nullable(Of Decimal)
    Private m_Tax2_ID As Nullable(Of Decimal)
    Private m_Tax3_ID As Nullable(Of Decimal)
    Private m_Ref_Custom_ID As Nullable(Of Decimal)
    Private m_Reg_Price_NR As Nullable(Of Decimal)
    Private m_Inventory_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Kept as text so that leading zeros survive. "00042" is stored and sent as five characters,
    ''' while Validate compares it as the number 42.
    ''' </summary>
    Private m_PLU_TX As String
    Private m_Amnt_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Comes in from outside, through the DTO, the long constructor or the setter. Validate reads
    ''' it, but nothing in the class updates it when PLU_TX or Item_ID changes, so an old count
    ''' keeps its effect until it is replaced.
    ''' </summary>
    Private m_DupPluCount_NR As Nullable(Of Decimal)
    Private m_Label_Format_TX As String
    Private m_Force_Tare_YN As String
    Private m_Product_Group_TX As String
    Private m_Label_Format2_TX As String
    Private m_Serving_Size_Name_TX As String
    Private m_Serving_Size_Per_Container_TX As String
    Private m_Force_Product_Life_YN As String
    Private m_Force_Shelf_Life_YN As String


    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit and written back by CancelEdit. Nothing
    ''' clears these afterwards, so they only mean something while an edit is open.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' A snapshot string points at the same immutable text as the field it was copied from. A later
    ''' edit assigns a new string to the field, so it cannot alter the snapshot.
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
    Private m_OldImage_Url_TX As String
    Private m_OldTax_YN As String
    Private m_OldFract_YN As String
    Private m_OldPrompt_For_Price_YN As String
    Private m_OldPOS_Discountable_YN As String
    Private m_OldVariable_Weight_YN As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldRain_Check_YN As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldActiv_YN As String
    Private m_OldUPC_TX As String
    Private m_OldUPC As String
    Private m_OldColor As String
    Private m_OldItemType As String
    Private m_OldOverride_Desc_YN As String
    Private m_OldScale_Desc_TX As String
    Private m_OldWrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_OldUnwrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_OldIngredients_TX As String
    Private m_OldDept_Num_ID As Nullable(Of Decimal)
    Private m_OldIngredients_ID As Nullable(Of Decimal)
    Private m_OldShelf_Life_TX As String
    Private m_OldProduct_Life_TX As String
    Private m_OldInvatron_Code_TX As String
    Private m_OldDiscontinued_YN As String
    Private m_OldTransmitToScale_YN As String
    Private m_OldCalculateQtyFromPrice_YN As String
    Private m_OldSendSpecialPrices_YN As String
    Private m_OldCustom As String
    Private m_OldUnit_Name_TX As String
    Private m_OldDeposit_Item_ID As Nullable(Of Decimal)
    Private m_OldTax1_ID As Nullable(Of Decimal)
    Private m_OldTax2_ID As Nullable(Of Decimal)
    Private m_OldTax3_ID As Nullable(Of Decimal)
    Private m_OldRef_Custom_ID As Nullable(Of Decimal)
    Private m_OldReg_Price_NR As Nullable(Of Decimal)
    Private m_OldInventory_Qty_NR As Nullable(Of Decimal)
    Private m_OldPLU_TX As String
    Private m_OldAmnt_NR As Nullable(Of Decimal)
    Private m_OldDupPluCount_NR As Nullable(Of Decimal)
    Private m_OldLabel_Format_TX As String
    Private m_OldForce_Tare_YN As String
    Private m_OldProduct_Group_TX As String
    Private m_OldLabel_Format2_TX As String
    Private m_OldServing_Size_Name_TX As String
    Private m_OldServing_Size_Per_Container_TX As String
    Private m_OldForce_Product_Life_YN As String
    Private m_OldForce_Shelf_Life_YN As String
    ''' <summary>
    ''' Values as of the last AcceptChanges, read through the Original properties. They change only
    ''' in AcceptChanges, so neither a cancelled edit nor a load with Accept set to False moves
    ''' them.
    ''' </summary>
    Private m_OrgItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' No code in this class writes the m_Org fields except AcceptChanges. Until that method first
    ''' runs, each Original property returns Nothing.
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
    Private m_OrgImage_Url_TX As String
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
    Private m_OrgUPC As String
    Private m_OrgColor As String
    Private m_OrgItemType As String
    Private m_OrgOverride_Desc_YN As String
    Private m_OrgScale_Desc_TX As String
    Private m_OrgWrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_OrgUnwrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_OrgIngredients_TX As String
    Private m_OrgDept_Num_ID As Nullable(Of Decimal)
    Private m_OrgIngredients_ID As Nullable(Of Decimal)
    Private m_OrgShelf_Life_TX As String
    Private m_OrgProduct_Life_TX As String
    Private m_OrgInvatron_Code_TX As String
    Private m_OrgDiscontinued_YN As String
    Private m_OrgTransmitToScale_YN As String
    Private m_OrgCalculateQtyFromPrice_YN As String
    Private m_OrgSendSpecialPrices_YN As String
    Private m_OrgCustom As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgDeposit_Item_ID As Nullable(Of Decimal)
    Private m_OrgTax1_ID As Nullable(Of Decimal)
    Private m_OrgTax2_ID As Nullable(Of Decimal)
    Private m_OrgTax3_ID As Nullable(Of Decimal)
    Private m_OrgRef_Custom_ID As Nullable(Of Decimal)
    Private m_OrgReg_Price_NR As Nullable(Of Decimal)
    Private m_OrgInventory_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' OriginalPLU_TX reads this field. For example, after "42" is accepted and PLU_TX is then set
    ''' to "43" with no further AcceptChanges, PLU_TX returns "43" and OriginalPLU_TX still returns
    ''' "42".
    ''' </summary>
    Private m_OrgPLU_TX As String
    Private m_OrgAmnt_NR As Nullable(Of Decimal)
    Private m_OrgDupPluCount_NR As Nullable(Of Decimal)
    Private m_OrgLabel_Format_TX As String
    Private m_OrgForce_Tare_YN As String
    Private m_OrgProduct_Group_TX As String
    Private m_OrgLabel_Format2_TX As String
    Private m_OrgServing_Size_Name_TX As String
    Private m_OrgServing_Size_Per_Container_TX As String
    Private m_OrgForce_Product_Life_YN As String
    Private m_OrgForce_Shelf_Life_YN As String


    ''' <summary>
    ''' Runs the field rules for one property name. Most checks run only when prop matches their
    ''' field, but the description pair is rechecked on every call. Each rule removes its key before
    ''' adding, so a field holds at most one message and a corrected value clears the earlier one.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)
        ' The base rules run before the required-field list below is filled. So on an instance's
        ' first call, the base method runs while the list does not yet hold these four names.
        MyBase.Validate(prop)

        'Required Fields
        If Not m_RequiredFieldsInitiallized Then
            ' Adds Dept_Num_ID, PLU_TX, UPC and Amnt_NR in that order. This method only adds to
            ' the list and never reads it. Of the four, only Amnt_NR gets a "missing value"
            ' message from this method.
            m_RequiredFields.Add("Dept_Num_ID")
            m_RequiredFields.Add("PLU_TX")
            m_RequiredFields.Add("UPC")
            m_RequiredFields.Add("Amnt_NR")
            ' Without this flag, every Validate call would add the four names again.
            m_RequiredFieldsInitiallized = True
        End If

        ' The department must be above zero. For example, 12 passes, while 0 or -3 gives "Invalid
        ' Department Number".
        If prop = "Dept_Num_ID" Then
            If Dept_Num_ID IsNot Nothing Then
                ' IsNumeric of a Decimal value is always True, so only the sign test decides the
                ' result. A fractional department such as 0.5 passes because it is above zero.
                If IsNumeric(Dept_Num_ID) AndAlso Dept_Num_ID > 0 Then
                    ' Removing the key on success clears a message left by an earlier bad value.
                    ' For example, -3 adds the message, and a later 12 takes it away.
                    m_ErrorList.Remove("Dept_Num_ID")
                Else
                    m_ErrorList.Remove("Dept_Num_ID")
                    m_ErrorList.Add("Dept_Num_ID", "Invalid Department Number")
                End If
            Else
                ' A missing department clears the message instead of raising one. Dept_Num_ID is
                ' in the required list above.
                m_ErrorList.Remove("Dept_Num_ID")
            End If
        End If
        ' The PLU rules apply only when TransmitToScale_YN equals "A" or "Y". Nothing compares as
        ' an empty string and fails both tests. For any other value this block leaves an existing
        ' PLU_TX message in place, so switching the flag does not by itself clear an earlier PLU
        ' error.
        If prop = "PLU_TX" Then
            ' For example, with the flag at "N" and PLU "abc", Validate("PLU_TX") adds nothing.
            ' Setting the flag to "Y" and calling Validate("TransmitToScale_YN") still adds
            ' nothing. Only the next Validate("PLU_TX") produces "Invalid PLU Number".
            If TransmitToScale_YN = "A" Or TransmitToScale_YN = "Y" Then
                If PLU_TX IsNot Nothing Then
                    ' The order of the AndAlso terms matters. PLU_TX > 0 converts the text to a
                    ' number and would throw for text such as "12A", so it must come after
                    ' IsNumeric. For example, "42" and "12345" pass. "0" fails the sign test and
                    ' "123456" fails the five-character limit. "00042" passes because leading
                    ' zeros count toward the length but not toward the value.
                    If IsNumeric(PLU_TX) AndAlso PLU_TX > 0 AndAlso PLU_TX.Length <= 5 Then
                        ' The duplicate message needs a department, an item id and a duplicate
                        ' count above zero. DupPluCount_NR is only stored in this class, never
                        ' computed, so the count must already be loaded from the DTO or set by a
                        ' caller. When the count is Nothing the lifted comparison yields Nothing,
                        ' and If treats that as False, so no duplicate message appears. A record
                        ' with no Item_ID never gets this message.
                        If Dept_Num_ID IsNot Nothing AndAlso Item_ID IsNot Nothing AndAlso DupPluCount_NR > 0 Then
                            m_ErrorList.Remove("PLU_TX")
                            ' Both PLU messages share the PLU_TX key, so an "Invalid PLU Number"
                            ' entry is replaced by this one and never shown alongside it.
                            m_ErrorList.Add("PLU_TX", "PLU Number Already Exists")
                        Else
                            ' A valid PLU that does not meet the duplicate conditions clears any
                            ' earlier message. This includes "PLU Number Already Exists" once
                            ' DupPluCount_NR drops to 0 or Nothing and Validate("PLU_TX") runs
                            ' again.
                            m_ErrorList.Remove("PLU_TX")
                        End If
                    Else
                        ' Reached for text such as "abc" (not numeric) or "-7" (not above zero).
                        ' Because AndAlso stops at the first False term, the length is read only
                        ' for text that is numeric and positive.
                        m_ErrorList.Remove("PLU_TX")
                        m_ErrorList.Add("PLU_TX", "Invalid PLU Number")
                    End If
                Else
                    ' A PLU of Nothing clears the message while the flag is "A" or "Y".
                    m_ErrorList.Remove("PLU_TX")
                End If
            End If
        End If
        ' The UPC follows the same rule as the PLU (numeric, above zero, at most five characters)
        ' but is checked whatever TransmitToScale_YN holds. For example, "00007" passes, "00000"
        ' and "123456" give "Invalid UPC Number", and Nothing clears the message.
        If prop = "UPC" Then
            ' "" is not Nothing, so a UPC blanked with "" enters this branch. IsNumeric("") is
            ' False, so the message is added, while a UPC cleared with Nothing skips to the Else
            ' branch and loses its message.
            If UPC IsNot Nothing Then
                ' The order matters for the same reason as in the PLU check. The comparison
                ' converts the text, so IsNumeric must succeed first.
                If IsNumeric(UPC) AndAlso UPC > 0 AndAlso UPC.Length <= 5 Then
                    m_ErrorList.Remove("UPC")
                Else
                    m_ErrorList.Remove("UPC")
                    m_ErrorList.Add("UPC", "Invalid UPC Number")
                End If
            Else
                m_ErrorList.Remove("UPC")
            End If
        End If

        ' Only one description is validated at a time. When Override_Desc_YN equals "Y", the scale
        ' description is checked and any Name_TX message is dropped. For any other value,
        ' including Nothing, the item name is checked and any Scale_Desc_TX message is dropped.
        ' This branch runs whatever prop is, so flipping the flag clears the other field's message
        ' on the next Validate call for any property.
        If Override_Desc_YN = "Y" Then
            m_ErrorList.Remove("Name_TX")
            ' The scale description itself is checked only when prop is "Scale_Desc_TX". Switching
            ' Override_Desc_YN to "Y" does not by itself raise a message, even if Scale_Desc_TX
            ' already holds "".
            If prop = "Scale_Desc_TX" Then
                If Scale_Desc_TX IsNot Nothing Then
                    ' An empty string fails but Nothing clears the message. Through the setters,
                    ' an empty string is only stored when it replaces a non-empty value. So this
                    ' message appears when a filled scale description is blanked, not when one was
                    ' never entered.
                    If Scale_Desc_TX <> String.Empty Then
                        m_ErrorList.Remove("Scale_Desc_TX")
                    Else
                        m_ErrorList.Remove("Scale_Desc_TX")
                        m_ErrorList.Add("Scale_Desc_TX", "Invalid Scale Desription")
                    End If
                Else
                    m_ErrorList.Remove("Scale_Desc_TX")
                End If
            End If
        Else
            m_ErrorList.Remove("Scale_Desc_TX")
            ' The same holds in reverse. Moving the flag away from "Y" does not report a blank
            ' item name until Validate runs with "Name_TX".
            If prop = "Name_TX" Then
                If Name_TX IsNot Nothing Then
                    ' The item name follows the same rule: "" gives "Invalid Item Desription" and
                    ' Nothing clears the message.
                    If Name_TX <> String.Empty Then
                        m_ErrorList.Remove("Name_TX")
                    Else
                        m_ErrorList.Remove("Name_TX")
                        m_ErrorList.Add("Name_TX", "Invalid Item Desription")
                    End If
                Else
                    m_ErrorList.Remove("Name_TX")
                End If
            End If
        End If

        ' The price must be present. Unlike the other required fields, a missing value is reported
        ' here. Any value passes, including zero or a negative amount.
        If prop = "Amnt_NR" Then
            ' A price cleared to Nothing through the setter gets "Invalid Price" at the next
            ' Validate("Amnt_NR"). A record whose price was never set gets the message only if
            ' Validate is called for Amnt_NR.
            If Amnt_NR IsNot Nothing Then
                m_ErrorList.Remove("Amnt_NR")
            Else
                m_ErrorList.Remove("Amnt_NR")
                m_ErrorList.Add("Amnt_NR", "Invalid Price")
            End If
        End If

    End Sub

    ''' <summary>
    ''' GetClone builds its copy through this constructor, so LoadNew runs for every clone.
    ''' </summary>
    Public Sub New()
        ' Base construction finishes before LoadNew runs. Whatever values LoadNew leaves in the
        ' fields are what GetClone's setter calls later compare against.
        MyBase.New()
        LoadNew()
    End Sub


    ''' <summary>
    ''' Fills every field directly, bypassing the setters. No NotifyPropertyChanged call is made, so
    ''' nothing hooked to it runs. Empty strings are stored as given, which the setters would not do
    ''' over Nothing. DtoGUID, ParentList and the m_Org baseline are not set here, and LoadNew is
    ''' not called.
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
                   ByVal nUPC As String, _
                   ByVal nColor As String, _
                   ByVal nItemType As String, _
                   ByVal nOverride_Desc_YN As String, _
                   ByVal nScale_Desc_TX As String, _
                   ByVal nWrapped_Tare_Wght_NR As Nullable(Of Decimal), _
                   ByVal nUnwrapped_Tare_Wght_NR As Nullable(Of Decimal), _
                   ByVal nIngredients_TX As String, _
                   ByVal nDept_Num_ID As Nullable(Of Decimal), _
                   ByVal nIngredients_ID As Nullable(Of Decimal), _
                   ByVal nShelf_Life_TX As String, _
                   ByVal nProduct_Life_TX As String, _
                   ByVal nInvatron_Code_TX As String, _
                   ByVal nDiscontinued_YN As String, _
                   ByVal nTransmitToScale_YN As String, _
                   ByVal nCalculateQtyFromPrice_YN As String, _
                   ByVal nSendSpecialPrices_YN As String, _
                   ByVal nCustom As String, _
                   ByVal nUnit_Name_TX As String, _
                   ByVal nDeposit_Item_ID As Nullable(Of Decimal), _
                   ByVal nTax1_ID As Nullable(Of Decimal), _
                   ByVal nTax2_ID As Nullable(Of Decimal), _
                   ByVal nTax3_ID As Nullable(Of Decimal), _
                   ByVal nRef_Custom_ID As Nullable(Of Decimal), _
                   ByVal nReg_Price_NR As Nullable(Of Decimal), _
                   ByVal nInventory_Qty_NR As Nullable(Of Decimal), _
                   ByVal nPLU_TX As String, _
                   ByVal nAmnt_NR As Nullable(Of Decimal), _
                   ByVal nDupPluCount_NR As Nullable(Of Decimal), _
                   ByVal nLabel_Format_TX As String, _
                   ByVal nForce_Tare_YN As String, _
                   ByVal nProduct_Group_TX As String, _
                   ByVal nLabel_Format2_TX As String, _
                   ByVal nServing_Size_Name_TX As String, _
                   ByVal nServing_Size_Per_Container_TX As String, _
                   ByVal nForce_Product_Life_YN As String, _
                   ByVal nForce_Shelf_Life_YN As String)

        ' No explicit MyBase.New call appears, so Visual Basic runs the base class's parameterless
        ' constructor before these assignments. Item_ID is stored straight away, so PkId reports
        ' it as soon as the constructor returns.
        m_Item_ID = nItem_ID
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
        m_Image_Url_TX = nImage_Url_TX
        m_Tax_YN = nTax_YN
        m_Fract_YN = nFract_YN
        m_Prompt_For_Price_YN = nPrompt_For_Price_YN
        m_POS_Discountable_YN = nPOS_Discountable_YN
        m_Variable_Weight_YN = nVariable_Weight_YN
        m_Food_Stamps_YN = nFood_Stamps_YN
        m_Rain_Check_YN = nRain_Check_YN
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_UPC_TX = nUPC_TX
        m_UPC = nUPC
        m_Color = nColor
        m_ItemType = nItemType
        ' The description flag and both descriptions are stored without Validate running. A record
        ' built here can hold a blank Name_TX or Scale_Desc_TX with no message until Validate runs
        ' for that name.
        m_Override_Desc_YN = nOverride_Desc_YN
        m_Scale_Desc_TX = nScale_Desc_TX
        m_Wrapped_Tare_Wght_NR = nWrapped_Tare_Wght_NR
        m_Unwrapped_Tare_Wght_NR = nUnwrapped_Tare_Wght_NR
        m_Ingredients_TX = nIngredients_TX
        m_Dept_Num_ID = nDept_Num_ID
        m_Ingredients_ID = nIngredients_ID
        m_Shelf_Life_TX = nShelf_Life_TX
        m_Product_Life_TX = nProduct_Life_TX
        m_Invatron_Code_TX = nInvatron_Code_TX
        m_Discontinued_YN = nDiscontinued_YN
        m_TransmitToScale_YN = nTransmitToScale_YN
        m_CalculateQtyFromPrice_YN = nCalculateQtyFromPrice_YN
        m_SendSpecialPrices_YN = nSendSpecialPrices_YN
        m_Custom = nCustom
        m_Unit_Name_TX = nUnit_Name_TX
        m_Deposit_Item_ID = nDeposit_Item_ID
        m_Tax1_ID = nTax1_ID
        m_Tax2_ID = nTax2_ID
        m_Tax3_ID = nTax3_ID
        m_Ref_Custom_ID = nRef_Custom_ID
        m_Reg_Price_NR = nReg_Price_NR
        m_Inventory_Qty_NR = nInventory_Qty_NR
        ' TransmitToScale_YN, PLU_TX and DupPluCount_NR arrive together and unchecked. The
        ' duplicate message depends on them plus Dept_Num_ID and Item_ID, and appears only once
        ' Validate("PLU_TX") runs.
        m_PLU_TX = nPLU_TX
        m_Amnt_NR = nAmnt_NR
        m_DupPluCount_NR = nDupPluCount_NR
        m_Label_Format_TX = nLabel_Format_TX
        m_Force_Tare_YN = nForce_Tare_YN
        m_Product_Group_TX = nProduct_Group_TX
        m_Label_Format2_TX = nLabel_Format2_TX
        m_Serving_Size_Name_TX = nServing_Size_Name_TX
        m_Serving_Size_Per_Container_TX = nServing_Size_Per_Container_TX
        m_Force_Product_Life_YN = nForce_Product_Life_YN
        ' Nothing in this constructor sets m_ParentList. A record built here has no list, so the
        ' removal step in CancelEdit does nothing for it until a caller assigns ParentList.
        m_Force_Shelf_Life_YN = nForce_Shelf_Life_YN

    End Sub

    ''' <summary>
    ''' Friend field, also writable through the public property. CancelEdit uses it to take a
    ''' cancelled new record back out of its list.
    ''' </summary>
    Friend m_ParentList As V_ScaleItemsCollection

    ''' <summary>
    ''' The class itself reads this only in CancelEdit. Setting it does not add the record to that
    ''' collection, and setting Nothing turns off the removal on cancel.
    ''' </summary>
    Public Property ParentList As V_ScaleItemsCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_ScaleItemsCollection)
            ' Stores the reference as given, with no check against the old value and no call on
            ' either collection.
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Makes the current values the new baseline. Every m_Org field takes the current value before
    ''' the base class finishes accepting. The m_Old snapshot is left alone, so CancelEdit still
    ''' restores the values from the last BeginEdit.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' For example, a load with Accept set to False leaves Amnt_NR at 3.49 while the baseline
        ' still holds 2.99 from an earlier accept. Calling this method moves OriginalAmnt_NR to
        ' 3.49. Each Nullable assignment copies the value, and strings are immutable, so later
        ' setter calls cannot change the baseline.
        m_OrgItem_ID = m_Item_ID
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
        m_OrgUPC = m_UPC
        m_OrgColor = m_Color
        m_OrgItemType = m_ItemType
        m_OrgOverride_Desc_YN = m_Override_Desc_YN
        m_OrgScale_Desc_TX = m_Scale_Desc_TX
        m_OrgWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
        m_OrgUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
        m_OrgIngredients_TX = m_Ingredients_TX
        m_OrgDept_Num_ID = m_Dept_Num_ID
        m_OrgIngredients_ID = m_Ingredients_ID
        m_OrgShelf_Life_TX = m_Shelf_Life_TX
        m_OrgProduct_Life_TX = m_Product_Life_TX
        m_OrgInvatron_Code_TX = m_Invatron_Code_TX
        m_OrgDiscontinued_YN = m_Discontinued_YN
        m_OrgTransmitToScale_YN = m_TransmitToScale_YN
        m_OrgCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
        m_OrgSendSpecialPrices_YN = m_SendSpecialPrices_YN
        m_OrgCustom = m_Custom
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgDeposit_Item_ID = m_Deposit_Item_ID
        m_OrgTax1_ID = m_Tax1_ID
        m_OrgTax2_ID = m_Tax2_ID
        m_OrgTax3_ID = m_Tax3_ID
        m_OrgRef_Custom_ID = m_Ref_Custom_ID
        m_OrgReg_Price_NR = m_Reg_Price_NR
        m_OrgInventory_Qty_NR = m_Inventory_Qty_NR
        m_OrgPLU_TX = m_PLU_TX
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgDupPluCount_NR = m_DupPluCount_NR
        m_OrgLabel_Format_TX = m_Label_Format_TX
        m_OrgForce_Tare_YN = m_Force_Tare_YN
        m_OrgProduct_Group_TX = m_Product_Group_TX
        m_OrgLabel_Format2_TX = m_Label_Format2_TX
        m_OrgServing_Size_Name_TX = m_Serving_Size_Name_TX
        m_OrgServing_Size_Per_Container_TX = m_Serving_Size_Per_Container_TX
        m_OrgForce_Product_Life_YN = m_Force_Product_Life_YN
        m_OrgForce_Shelf_Life_YN = m_Force_Shelf_Life_YN
        ' Called last, so when the base class runs its part, every Original property already
        ' reports the accepted values.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the snapshot only when no edit is open, so repeated BeginEdit calls within one edit
    ''' keep the first snapshot. For example, with a price of 2.99: BeginEdit, set 3.49, BeginEdit
    ''' again, then CancelEdit restores 2.99 rather than 3.49.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The snapshot is a plain field copy that does not go through the setters. No
        ' notifications fire while it is taken, and the rule that "" and Nothing count as the same
        ' does not apply: "" is kept as "".
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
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
            m_OldUPC = m_UPC
            m_OldColor = m_Color
            m_OldItemType = m_ItemType
            m_OldOverride_Desc_YN = m_Override_Desc_YN
            m_OldScale_Desc_TX = m_Scale_Desc_TX
            m_OldWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
            m_OldUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
            m_OldIngredients_TX = m_Ingredients_TX
            m_OldDept_Num_ID = m_Dept_Num_ID
            m_OldIngredients_ID = m_Ingredients_ID
            m_OldShelf_Life_TX = m_Shelf_Life_TX
            m_OldProduct_Life_TX = m_Product_Life_TX
            m_OldInvatron_Code_TX = m_Invatron_Code_TX
            m_OldDiscontinued_YN = m_Discontinued_YN
            m_OldTransmitToScale_YN = m_TransmitToScale_YN
            m_OldCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
            m_OldSendSpecialPrices_YN = m_SendSpecialPrices_YN
            m_OldCustom = m_Custom
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldDeposit_Item_ID = m_Deposit_Item_ID
            m_OldTax1_ID = m_Tax1_ID
            m_OldTax2_ID = m_Tax2_ID
            m_OldTax3_ID = m_Tax3_ID
            m_OldRef_Custom_ID = m_Ref_Custom_ID
            m_OldReg_Price_NR = m_Reg_Price_NR
            m_OldInventory_Qty_NR = m_Inventory_Qty_NR
            m_OldPLU_TX = m_PLU_TX
            m_OldAmnt_NR = m_Amnt_NR
            m_OldDupPluCount_NR = m_DupPluCount_NR
            m_OldLabel_Format_TX = m_Label_Format_TX
            m_OldForce_Tare_YN = m_Force_Tare_YN
            m_OldProduct_Group_TX = m_Product_Group_TX
            m_OldLabel_Format2_TX = m_Label_Format2_TX
            m_OldServing_Size_Name_TX = m_Serving_Size_Name_TX
            m_OldServing_Size_Per_Container_TX = m_Serving_Size_Per_Container_TX
            m_OldForce_Product_Life_YN = m_Force_Product_Life_YN
            m_OldForce_Shelf_Life_YN = m_Force_Shelf_Life_YN
        End If
        ' Set after the snapshot on every call, so an edit that is already open stays open.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot by writing fields directly. No change notification is raised for the
    ''' restored values, and the m_Org baseline is untouched. Without an open edit, no field is
    ''' restored.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Restored values skip Validate as well as notifications. A message added during the edit,
        ' such as "Invalid PLU Number", stays after the old PLU comes back, until Validate runs
        ' for PLU_TX again. MyBase.CancelEdit is not called here.
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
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
            m_UPC = m_OldUPC
            m_Color = m_OldColor
            m_ItemType = m_OldItemType
            m_Override_Desc_YN = m_OldOverride_Desc_YN
            m_Scale_Desc_TX = m_OldScale_Desc_TX
            m_Wrapped_Tare_Wght_NR = m_OldWrapped_Tare_Wght_NR
            m_Unwrapped_Tare_Wght_NR = m_OldUnwrapped_Tare_Wght_NR
            m_Ingredients_TX = m_OldIngredients_TX
            m_Dept_Num_ID = m_OldDept_Num_ID
            m_Ingredients_ID = m_OldIngredients_ID
            m_Shelf_Life_TX = m_OldShelf_Life_TX
            m_Product_Life_TX = m_OldProduct_Life_TX
            m_Invatron_Code_TX = m_OldInvatron_Code_TX
            m_Discontinued_YN = m_OldDiscontinued_YN
            m_TransmitToScale_YN = m_OldTransmitToScale_YN
            m_CalculateQtyFromPrice_YN = m_OldCalculateQtyFromPrice_YN
            m_SendSpecialPrices_YN = m_OldSendSpecialPrices_YN
            m_Custom = m_OldCustom
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Deposit_Item_ID = m_OldDeposit_Item_ID
            m_Tax1_ID = m_OldTax1_ID
            m_Tax2_ID = m_OldTax2_ID
            m_Tax3_ID = m_OldTax3_ID
            m_Ref_Custom_ID = m_OldRef_Custom_ID
            m_Reg_Price_NR = m_OldReg_Price_NR
            m_Inventory_Qty_NR = m_OldInventory_Qty_NR
            m_PLU_TX = m_OldPLU_TX
            ' For example, Amnt_NR is 5.00, then BeginEdit, a set to 6.25 and CancelEdit. The
            ' field returns to 5.00 with no notification, so listeners that were told of 6.25 are
            ' not told of the change back.
            m_Amnt_NR = m_OldAmnt_NR
            m_DupPluCount_NR = m_OldDupPluCount_NR
            m_Label_Format_TX = m_OldLabel_Format_TX
            m_Force_Tare_YN = m_OldForce_Tare_YN
            m_Product_Group_TX = m_OldProduct_Group_TX
            m_Label_Format2_TX = m_OldLabel_Format2_TX
            m_Serving_Size_Name_TX = m_OldServing_Size_Name_TX
            m_Serving_Size_Per_Container_TX = m_OldServing_Size_Per_Container_TX
            m_Force_Product_Life_YN = m_OldForce_Product_Life_YN
            m_Force_Shelf_Life_YN = m_OldForce_Shelf_Life_YN
        End If
        ' Runs even when no edit was open. A record still flagged as new is removed from its
        ' parent list on any cancel.
        If m_NewObject And (Not ParentList Is Nothing) Then
            ' Runs after the fields have been restored, so the record leaves the list holding its
            ' pre-edit values. m_Editing is still True at this point and is cleared only
            ' afterwards.
            ParentList.Remove(Me)
        End If
        ' Closes the edit so that the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Any caller can set this. A value set here replaces the one from the last load and is what
    ''' the next GetDto sends.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The setter pattern shared by all nullable properties: the field changes and
    ''' NotifyPropertyChanged fires in only three cases. These are Nothing to a value, a value to
    ''' Nothing, and one value to a different one. Equal values raise nothing. Decimal equality is
    ''' by numeric value, so setting 2.50 over 2.5 counts as no change and the stored value keeps
    ''' the scale of 2.5. Item_ID is also returned as PkId.
    ''' </summary>
    Public Property Item_ID As Nullable(Of Decimal)
        Get
            ' The Nothing check guards the conversion in the Else branch. Building a Nullable from
            ' an empty Nullable would throw InvalidOperationException. When a value is present,
            ' the result carries the same number.
            If m_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Item_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' For example, while the field holds 101, setting 101 matches none of the three
            ' branches and nothing is raised. Setting Nothing takes the second branch, and setting
            ' 102 takes the third. The non-short-circuit And only combines two Nothing checks, so
            ' evaluating both sides has no effect.
            If (value IsNot Nothing) And (m_Item_ID Is Nothing) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID IsNot Nothing) And (value Is Nothing) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Item_ID IsNot Nothing) AndAlso (Not value.Equals(m_Item_ID)) Then
                ' This class's Validate has no rule keyed to "Item_ID". Giving a record its first
                ' Item_ID does not by itself add or clear a PLU message, even though the duplicate
                ' rule needs an Item_ID.
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter pattern shared by all string properties. Nothing and "" count as the same empty
    ''' state, so "" over Nothing, or Nothing over "", stores and raises nothing. Three cases are
    ''' stored and announced: a non-empty value replacing an empty one, an empty value replacing a
    ''' non-empty one, and one text replacing a different text. The comparison uses String.Equals,
    ''' which is ordinal and case-sensitive, so "ham" to "Ham" counts as a change. Validate checks
    ''' Name_TX only while Override_Desc_YN is not "Y".
    ''' </summary>
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' For example, "Ham" set to "" stores "" and notifies, and Validate("Name_TX") then
            ' adds "Invalid Item Desription". Setting Nothing next matches no branch, so the field
            ' stays "" and the message stays until a non-empty name is set.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) AndAlso (Not value.Equals(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This class's Validate has no rule for Desc_TX. No trimming is done, so "Sliced" to "Sliced "
    ''' counts as a change because the texts differ by one character.
    ''' </summary>
    Public Property Desc_TX As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Desc_TX)) Then
                m_Desc_TX = value
                NotifyPropertyChanged("Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Desc_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Desc_TX = value
                NotifyPropertyChanged("Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Desc_TX)) AndAlso (Not value.Equals(m_Desc_TX)) Then
                m_Desc_TX = value
                NotifyPropertyChanged("Desc_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting 0 over Nothing takes the first branch, then stores and announces 0. Zero is a value,
    ''' not an empty state.
    ''' </summary>
    Public Property Category_ID As Nullable(Of Decimal)
        Get
            If m_Category_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Category_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Category_ID Is Nothing) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf (m_Category_ID IsNot Nothing) And (value Is Nothing) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Category_ID IsNot Nothing) AndAlso (Not value.Equals(m_Category_ID)) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No rule ties this to Category_ID. Either one can be set, cleared or changed without touching
    ''' the other.
    ''' </summary>
    Public Property Sub_Category_ID As Nullable(Of Decimal)
        Get
            If m_Sub_Category_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Sub_Category_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Sub_Category_ID Is Nothing) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (m_Sub_Category_ID IsNot Nothing) And (value Is Nothing) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Sub_Category_ID IsNot Nothing) AndAlso (Not value.Equals(m_Sub_Category_ID)) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' For example, "" set over Nothing matches no branch, so the field stays Nothing and no
    ''' notification is raised.
    ''' </summary>
    Public Property Style_TX As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Style_TX)) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Style_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Style_TX)) AndAlso (Not value.Equals(m_Style_TX)) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A text of spaces such as "  " is not empty for IsNullOrEmpty. It is stored and announced
    ''' like any other text.
    ''' </summary>
    Public Property Size_TX As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Size_TX)) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Size_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Size_TX)) AndAlso (Not value.Equals(m_Size_TX)) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter checks only presence and equality, so a value such as -1 is stored like any
    ''' other.
    ''' </summary>
    Public Property Ref_Unit_CD As Nullable(Of Decimal)
        Get
            If m_Ref_Unit_CD Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Ref_Unit_CD)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Ref_Unit_CD Is Nothing) Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf (m_Ref_Unit_CD IsNot Nothing) And (value Is Nothing) Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf (value IsNot Nothing) AndAlso (m_Ref_Unit_CD IsNot Nothing) AndAlso (Not value.Equals(m_Ref_Unit_CD)) Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Color_ID and the Color text are separate fields. Setting one does not touch the other, and
    ''' no rule keeps them consistent.
    ''' </summary>
    Public Property Color_ID As Nullable(Of Decimal)
        Get
            If m_Color_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Color_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Color_ID Is Nothing) Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf (m_Color_ID IsNot Nothing) And (value Is Nothing) Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Color_ID IsNot Nothing) AndAlso (Not value.Equals(m_Color_ID)) Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' For example, while the field holds 12, setting Nothing stores Nothing and notifies. Setting
    ''' Nothing again raises nothing, because the first two branches each need exactly one side to
    ''' hold a value.
    ''' </summary>
    Public Property Mfg_ID As Nullable(Of Decimal)
        Get
            If m_Mfg_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Mfg_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Mfg_ID Is Nothing) Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf (m_Mfg_ID IsNot Nothing) And (value Is Nothing) Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Mfg_ID IsNot Nothing) AndAlso (Not value.Equals(m_Mfg_ID)) Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' For example, Nothing to "A-1" takes the first branch. Setting "A-1" again matches nothing,
    ''' so it raises no second notification.
    ''' </summary>
    Public Property Ref_Item_CD As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Ref_Item_CD)) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Item_CD)) And (String.IsNullOrEmpty(value)) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Item_CD)) AndAlso (Not value.Equals(m_Ref_Item_CD)) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The text is not parsed or checked here. Any non-empty string is stored.
    ''' </summary>
    Public Property Image_Url_TX As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Image_Url_TX)) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Image_Url_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Image_Url_TX)) AndAlso (Not value.Equals(m_Image_Url_TX)) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No rule limits this flag to particular letters. "Yes", "y" and "1" are all stored as given.
    ''' </summary>
    Public Property Tax_YN As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Tax_YN)) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Tax_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Tax_YN)) AndAlso (Not value.Equals(m_Tax_YN)) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Changing "N" to "" stores "" and notifies. GetDto then sends "" rather than Nothing for this
    ''' field.
    ''' </summary>
    Public Property Fract_YN As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Fract_YN)) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Fract_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Fract_YN)) AndAlso (Not value.Equals(m_Fract_YN)) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' For example, Nothing, then "Y", then "Y" raises one notification: the first set takes the
    ''' first branch and the repeat matches none.
    ''' </summary>
    Public Property Prompt_For_Price_YN As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Prompt_For_Price_YN)) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Prompt_For_Price_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Prompt_For_Price_YN)) AndAlso (Not value.Equals(m_Prompt_For_Price_YN)) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' For example, Nothing, then "", then Nothing matches no branch each time. The field stays
    ''' Nothing and no notification is raised.
    ''' </summary>
    Public Property POS_Discountable_YN As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_POS_Discountable_YN)) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_POS_Discountable_YN)) And (String.IsNullOrEmpty(value)) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_POS_Discountable_YN)) AndAlso (Not value.Equals(m_POS_Discountable_YN)) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored on its own. No link to Amnt_NR or the tare weights is enforced here.
    ''' </summary>
    Public Property Variable_Weight_YN As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Variable_Weight_YN)) Then
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Variable_Weight_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Variable_Weight_YN)) AndAlso (Not value.Equals(m_Variable_Weight_YN)) Then
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The comparison is exact, so "Y " with a trailing space differs from "Y" and is stored as a
    ''' change.
    ''' </summary>
    Public Property Food_Stamps_YN As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Food_Stamps_YN)) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Food_Stamps_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Food_Stamps_YN)) AndAlso (Not value.Equals(m_Food_Stamps_YN)) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' For example, "N" over "Y" takes the third branch, because both are non-empty and they
    ''' differ.
    ''' </summary>
    Public Property Rain_Check_YN As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Rain_Check_YN)) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Rain_Check_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Rain_Check_YN)) AndAlso (Not value.Equals(m_Rain_Check_YN)) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only the setter, the load, clone and constructor paths, and CancelEdit write this field. The
    ''' class does not stamp it on its own when other fields change.
    ''' </summary>
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And (String.IsNullOrEmpty(value)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso (Not value.Equals(m_Creat_BY)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date equality is exact to the tick, so two times that differ only in a fraction of a second
    ''' count as a change.
    ''' </summary>
    Public Property Creat_DT As Nullable(Of Date)
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Creat_DT)
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' For example, Nothing to a date takes the first branch. Setting the same date again
            ' compares it with Equals and raises nothing.
            If (value IsNot Nothing) And (m_Creat_DT Is Nothing) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT IsNot Nothing) And (value Is Nothing) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (value IsNot Nothing) AndAlso (m_Creat_DT IsNot Nothing) AndAlso (Not value.Equals(m_Creat_DT)) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like Creat_BY, nothing here updates this field when other values change. GetDto sends
    ''' whatever was last set or loaded.
    ''' </summary>
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And (String.IsNullOrEmpty(value)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso (Not value.Equals(m_Mod_BY)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT As Nullable(Of Date)
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Mod_DT)
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' DateTime equality compares ticks and ignores Kind. A UTC time and a local time with
            ' the same ticks count as equal, so the stored Kind is kept.
            If (value IsNot Nothing) And (m_Mod_DT Is Nothing) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT IsNot Nothing) And (value Is Nothing) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (value IsNot Nothing) AndAlso (m_Mod_DT IsNot Nothing) AndAlso (Not value.Equals(m_Mod_DT)) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' For example, "Y" to "N" stores and notifies, and "N" to "" also stores and notifies. A
    ''' following set to Nothing does neither, so the field keeps "".
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso (Not value.Equals(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Validate does not check this value. The UPC rules apply to the UPC property.
    ''' </summary>
    Public Property UPC_TX As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            ' Because UPC_TX and UPC are separate, setting one leaves the other unchanged, and
            ' GetDto sends both.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_UPC_TX)) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(m_UPC_TX)) And (String.IsNullOrEmpty(value)) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_UPC_TX)) AndAlso (Not value.Equals(m_UPC_TX)) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as text. Validate requires it to be numeric, above zero and at most five characters
    ''' whenever the prop passed is "UPC".
    ''' </summary>
    Public Property UPC As String
        Get
            Return m_UPC
        End Get
        Set(ByVal value As String)
            ' A UPC blanked with "" keeps "Invalid UPC Number" after Validate, while one blanked
            ' with Nothing clears it. Once "" is stored, a later Nothing matches no branch and is
            ' ignored.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_UPC)) Then
                m_UPC = value
                NotifyPropertyChanged("UPC")
            ElseIf (Not String.IsNullOrEmpty(m_UPC)) And (String.IsNullOrEmpty(value)) Then
                m_UPC = value
                NotifyPropertyChanged("UPC")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_UPC)) AndAlso (Not value.Equals(m_UPC)) Then
                m_UPC = value
                NotifyPropertyChanged("UPC")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of Color_ID. Any non-empty text is stored without a lookup.
    ''' </summary>
    Public Property Color As String
        Get
            Return m_Color
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Color)) Then
                m_Color = value
                NotifyPropertyChanged("Color")
            ElseIf (Not String.IsNullOrEmpty(m_Color)) And (String.IsNullOrEmpty(value)) Then
                m_Color = value
                NotifyPropertyChanged("Color")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Color)) AndAlso (Not value.Equals(m_Color)) Then
                m_Color = value
                NotifyPropertyChanged("Color")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No list of allowed types is checked here. Any non-empty text replaces the old value.
    ''' </summary>
    Public Property ItemType As String
        Get
            Return m_ItemType
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_ItemType)) Then
                m_ItemType = value
                NotifyPropertyChanged("ItemType")
            ElseIf (Not String.IsNullOrEmpty(m_ItemType)) And (String.IsNullOrEmpty(value)) Then
                m_ItemType = value
                NotifyPropertyChanged("ItemType")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_ItemType)) AndAlso (Not value.Equals(m_ItemType)) Then
                m_ItemType = value
                NotifyPropertyChanged("ItemType")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Chooses which description Validate checks. Only a value equal to "Y" selects Scale_Desc_TX.
    ''' Anything else, including Nothing, selects Name_TX.
    ''' </summary>
    Public Property Override_Desc_YN As String
        Get
            Return m_Override_Desc_YN
        End Get
        Set(ByVal value As String)
            ' For example, "Y" to "y" stores "y" and notifies. Validate then treats the record as
            ' not overriding, because only "Y" selects the scale description.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Override_Desc_YN)) Then
                m_Override_Desc_YN = value
                NotifyPropertyChanged("Override_Desc_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Override_Desc_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Override_Desc_YN = value
                NotifyPropertyChanged("Override_Desc_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Override_Desc_YN)) AndAlso (Not value.Equals(m_Override_Desc_YN)) Then
                m_Override_Desc_YN = value
                NotifyPropertyChanged("Override_Desc_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Validate checks this value only while Override_Desc_YN is "Y". Blanking a filled value then
    ''' gives "Invalid Scale Desription".
    ''' </summary>
    Public Property Scale_Desc_TX As String
        Get
            Return m_Scale_Desc_TX
        End Get
        Set(ByVal value As String)
            ' For example, with Override_Desc_YN at "Y", "Roast" to "" stores "" and
            ' Validate("Scale_Desc_TX") adds the message. Setting Nothing next changes nothing, so
            ' the message stays until a non-empty text is set.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Scale_Desc_TX)) Then
                m_Scale_Desc_TX = value
                NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Scale_Desc_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Scale_Desc_TX = value
                NotifyPropertyChanged("Scale_Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Scale_Desc_TX)) AndAlso (Not value.Equals(m_Scale_Desc_TX)) Then
                m_Scale_Desc_TX = value
                NotifyPropertyChanged("Scale_Desc_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No relation with Unwrapped_Tare_Wght_NR is checked. The two weights are stored
    ''' independently.
    ''' </summary>
    Public Property Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
        Get
            If m_Wrapped_Tare_Wght_NR Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Wrapped_Tare_Wght_NR)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Wrapped_Tare_Wght_NR Is Nothing) Then
                m_Wrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf (m_Wrapped_Tare_Wght_NR IsNot Nothing) And (value Is Nothing) Then
                m_Wrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf (value IsNot Nothing) AndAlso (m_Wrapped_Tare_Wght_NR IsNot Nothing) AndAlso (Not value.Equals(m_Wrapped_Tare_Wght_NR)) Then
                m_Wrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting 0 over Nothing stores 0 and notifies, since 0 is a value. This class's Validate has
    ''' no rule for it.
    ''' </summary>
    Public Property Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
        Get
            If m_Unwrapped_Tare_Wght_NR Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Unwrapped_Tare_Wght_NR)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Unwrapped_Tare_Wght_NR Is Nothing) Then
                m_Unwrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf (m_Unwrapped_Tare_Wght_NR IsNot Nothing) And (value Is Nothing) Then
                m_Unwrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf (value IsNot Nothing) AndAlso (m_Unwrapped_Tare_Wght_NR IsNot Nothing) AndAlso (Not value.Equals(m_Unwrapped_Tare_Wght_NR)) Then
                m_Unwrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The text is stored whole. No length limit is applied here.
    ''' </summary>
    Public Property Ingredients_TX As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Ingredients_TX)) Then
                m_Ingredients_TX = value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Ingredients_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Ingredients_TX = value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Ingredients_TX)) AndAlso (Not value.Equals(m_Ingredients_TX)) Then
                m_Ingredients_TX = value
                NotifyPropertyChanged("Ingredients_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Validated as above zero. It is also one of the three values the duplicate-PLU rule needs.
    ''' </summary>
    Public Property Dept_Num_ID As Nullable(Of Decimal)
        Get
            If m_Dept_Num_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Dept_Num_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' For example, 12 to -3 takes the third branch and stores -3, and
            ' Validate("Dept_Num_ID") then adds "Invalid Department Number". Setting Nothing
            ' afterwards stores Nothing, and the next Validate for this name clears the message.
            If (value IsNot Nothing) And (m_Dept_Num_ID Is Nothing) Then
                m_Dept_Num_ID = value
                NotifyPropertyChanged("Dept_Num_ID")
            ElseIf (m_Dept_Num_ID IsNot Nothing) And (value Is Nothing) Then
                m_Dept_Num_ID = value
                NotifyPropertyChanged("Dept_Num_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Dept_Num_ID IsNot Nothing) AndAlso (Not value.Equals(m_Dept_Num_ID)) Then
                m_Dept_Num_ID = value
                NotifyPropertyChanged("Dept_Num_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of Ingredients_TX. Setting one does not change the other.
    ''' </summary>
    Public Property Ingredients_ID As Nullable(Of Decimal)
        Get
            If m_Ingredients_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Ingredients_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Ingredients_ID Is Nothing) Then
                m_Ingredients_ID = value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf (m_Ingredients_ID IsNot Nothing) And (value Is Nothing) Then
                m_Ingredients_ID = value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Ingredients_ID IsNot Nothing) AndAlso (Not value.Equals(m_Ingredients_ID)) Then
                m_Ingredients_ID = value
                NotifyPropertyChanged("Ingredients_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as text, so "7" and "07" differ and switching between them counts as a change.
    ''' </summary>
    Public Property Shelf_Life_TX As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Shelf_Life_TX)) Then
                m_Shelf_Life_TX = value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Shelf_Life_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Shelf_Life_TX = value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Shelf_Life_TX)) AndAlso (Not value.Equals(m_Shelf_Life_TX)) Then
                m_Shelf_Life_TX = value
                NotifyPropertyChanged("Shelf_Life_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No numeric check is made. Any non-empty text is stored.
    ''' </summary>
    Public Property Product_Life_TX As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Product_Life_TX)) Then
                m_Product_Life_TX = value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Product_Life_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Product_Life_TX = value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Product_Life_TX)) AndAlso (Not value.Equals(m_Product_Life_TX)) Then
                m_Product_Life_TX = value
                NotifyPropertyChanged("Product_Life_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored and transferred as text, with no rule in this class's Validate.
    ''' </summary>
    Public Property Invatron_Code_TX As String
        Get
            Return m_Invatron_Code_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Invatron_Code_TX)) Then
                m_Invatron_Code_TX = value
                NotifyPropertyChanged("Invatron_Code_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Invatron_Code_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Invatron_Code_TX = value
                NotifyPropertyChanged("Invatron_Code_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Invatron_Code_TX)) AndAlso (Not value.Equals(m_Invatron_Code_TX)) Then
                m_Invatron_Code_TX = value
                NotifyPropertyChanged("Invatron_Code_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Validate does not read this flag. Setting it does not switch off the PLU, UPC, department or
    ''' price rules.
    ''' </summary>
    Public Property Discontinued_YN As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Discontinued_YN)) Then
                m_Discontinued_YN = value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Discontinued_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Discontinued_YN = value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Discontinued_YN)) AndAlso (Not value.Equals(m_Discontinued_YN)) Then
                m_Discontinued_YN = value
                NotifyPropertyChanged("Discontinued_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only "A" or "Y" turns on the PLU checks in Validate. Any other value leaves an existing PLU
    ''' message in place.
    ''' </summary>
    Public Property TransmitToScale_YN As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal value As String)
            ' For example, "Y" to "A" counts as a change here and raises a notification, yet
            ' Validate treats the two values the same way.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_TransmitToScale_YN)) Then
                m_TransmitToScale_YN = value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf (Not String.IsNullOrEmpty(m_TransmitToScale_YN)) And (String.IsNullOrEmpty(value)) Then
                m_TransmitToScale_YN = value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_TransmitToScale_YN)) AndAlso (Not value.Equals(m_TransmitToScale_YN)) Then
                m_TransmitToScale_YN = value
                NotifyPropertyChanged("TransmitToScale_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Validate does not read this flag, and nothing here ties it to Amnt_NR.
    ''' </summary>
    Public Property CalculateQtyFromPrice_YN As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN)) Then
                m_CalculateQtyFromPrice_YN = value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf (Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN)) And (String.IsNullOrEmpty(value)) Then
                m_CalculateQtyFromPrice_YN = value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_CalculateQtyFromPrice_YN)) AndAlso (Not value.Equals(m_CalculateQtyFromPrice_YN)) Then
                m_CalculateQtyFromPrice_YN = value
                NotifyPropertyChanged("CalculateQtyFromPrice_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' For example, "Y" over Nothing takes the first branch, and "N" over "Y" takes the third.
    ''' </summary>
    Public Property SendSpecialPrices_YN As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_SendSpecialPrices_YN)) Then
                m_SendSpecialPrices_YN = value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf (Not String.IsNullOrEmpty(m_SendSpecialPrices_YN)) And (String.IsNullOrEmpty(value)) Then
                m_SendSpecialPrices_YN = value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_SendSpecialPrices_YN)) AndAlso (Not value.Equals(m_SendSpecialPrices_YN)) Then
                m_SendSpecialPrices_YN = value
                NotifyPropertyChanged("SendSpecialPrices_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Separate from Ref_Custom_ID. Neither setter touches the other field.
    ''' </summary>
    Public Property Custom As String
        Get
            Return m_Custom
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Custom)) Then
                m_Custom = value
                NotifyPropertyChanged("Custom")
            ElseIf (Not String.IsNullOrEmpty(m_Custom)) And (String.IsNullOrEmpty(value)) Then
                m_Custom = value
                NotifyPropertyChanged("Custom")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Custom)) AndAlso (Not value.Equals(m_Custom)) Then
                m_Custom = value
                NotifyPropertyChanged("Custom")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not tied to Ref_Unit_CD. The load and clone paths set the two separately.
    ''' </summary>
    Public Property Unit_Name_TX As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Unit_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Unit_Name_TX)) AndAlso (Not value.Equals(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property

    Public Property Deposit_Item_ID As Nullable(Of Decimal)
        Get
            If m_Deposit_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Deposit_Item_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' For example, while the field holds 33, setting 34 takes the third branch. Setting 33
            ' after that takes the third branch again, since it differs from the stored 34.
            If (value IsNot Nothing) And (m_Deposit_Item_ID Is Nothing) Then
                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf (m_Deposit_Item_ID IsNot Nothing) And (value Is Nothing) Then
                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Deposit_Item_ID IsNot Nothing) AndAlso (Not value.Equals(m_Deposit_Item_ID)) Then
                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Tax1_ID, Tax2_ID and Tax3_ID are independent. The same id in two of them is not rejected.
    ''' </summary>
    Public Property Tax1_ID As Nullable(Of Decimal)
        Get
            If m_Tax1_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Tax1_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Tax1_ID Is Nothing) Then
                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf (m_Tax1_ID IsNot Nothing) And (value Is Nothing) Then
                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Tax1_ID IsNot Nothing) AndAlso (Not value.Equals(m_Tax1_ID)) Then
                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            End If
        End Set
    End Property

    Public Property Tax2_ID As Nullable(Of Decimal)
        Get
            If m_Tax2_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Tax2_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Clearing this with Nothing does not shift Tax3_ID into its place. Each slot keeps
            ' its own value.
            If (value IsNot Nothing) And (m_Tax2_ID Is Nothing) Then
                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf (m_Tax2_ID IsNot Nothing) And (value Is Nothing) Then
                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Tax2_ID IsNot Nothing) AndAlso (Not value.Equals(m_Tax2_ID)) Then
                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            End If
        End Set
    End Property

    Public Property Tax3_ID As Nullable(Of Decimal)
        Get
            If m_Tax3_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Tax3_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Tax3_ID Is Nothing) Then
                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf (m_Tax3_ID IsNot Nothing) And (value Is Nothing) Then
                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Tax3_ID IsNot Nothing) AndAlso (Not value.Equals(m_Tax3_ID)) Then
                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored with the same presence and equality rule. No lookup of the id is made here.
    ''' </summary>
    Public Property Ref_Custom_ID As Nullable(Of Decimal)
        Get
            If m_Ref_Custom_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Ref_Custom_ID)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Ref_Custom_ID Is Nothing) Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf (m_Ref_Custom_ID IsNot Nothing) And (value Is Nothing) Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Ref_Custom_ID IsNot Nothing) AndAlso (Not value.Equals(m_Ref_Custom_ID)) Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Separate from Amnt_NR. Validate requires Amnt_NR and has no rule for this field, so a
    ''' missing regular price raises no message.
    ''' </summary>
    Public Property Reg_Price_NR As Nullable(Of Decimal)
        Get
            If m_Reg_Price_NR Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Reg_Price_NR)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Reg_Price_NR Is Nothing) Then
                m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf (m_Reg_Price_NR IsNot Nothing) And (value Is Nothing) Then
                m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf (value IsNot Nothing) AndAlso (m_Reg_Price_NR IsNot Nothing) AndAlso (Not value.Equals(m_Reg_Price_NR)) Then
                m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter checks only presence and equality, so negative quantities are stored as given.
    ''' </summary>
    Public Property Inventory_Qty_NR As Nullable(Of Decimal)
        Get
            If m_Inventory_Qty_NR Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Inventory_Qty_NR)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Inventory_Qty_NR Is Nothing) Then
                m_Inventory_Qty_NR = value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf (m_Inventory_Qty_NR IsNot Nothing) And (value Is Nothing) Then
                m_Inventory_Qty_NR = value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf (value IsNot Nothing) AndAlso (m_Inventory_Qty_NR IsNot Nothing) AndAlso (Not value.Equals(m_Inventory_Qty_NR)) Then
                m_Inventory_Qty_NR = value
                NotifyPropertyChanged("Inventory_Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as text. Validate limits it to five characters and a value above zero while
    ''' TransmitToScale_YN is "A" or "Y".
    ''' </summary>
    Public Property PLU_TX As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal value As String)
            ' For example, "42" to "042" counts as a change, because the texts differ even though
            ' the numbers are equal.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_PLU_TX)) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            ElseIf (Not String.IsNullOrEmpty(m_PLU_TX)) And (String.IsNullOrEmpty(value)) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_PLU_TX)) AndAlso (Not value.Equals(m_PLU_TX)) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The only required value whose absence Validate reports as an error.
    ''' </summary>
    Public Property Amnt_NR As Nullable(Of Decimal)
        Get
            If m_Amnt_NR Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Amnt_NR)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' For example, 2.99 to Nothing takes the second branch and notifies.
            ' Validate("Amnt_NR") then adds "Invalid Price".
            If (value IsNot Nothing) And (m_Amnt_NR Is Nothing) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf (m_Amnt_NR IsNot Nothing) And (value Is Nothing) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf (value IsNot Nothing) AndAlso (m_Amnt_NR IsNot Nothing) AndAlso (Not value.Equals(m_Amnt_NR)) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored here, never computed. A value above zero makes Validate report the PLU as already
    ''' existing when a department and an item id are also set.
    ''' </summary>
    Public Property DupPluCount_NR As Nullable(Of Decimal)
        Get
            If m_DupPluCount_NR Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_DupPluCount_NR)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' For example, with the flag at "Y", PLU "42", department 12 and Item_ID 101, a count
            ' of 1 makes Validate("PLU_TX") report "PLU Number Already Exists". Setting 0 and
            ' validating again clears it.
            If (value IsNot Nothing) And (m_DupPluCount_NR Is Nothing) Then
                m_DupPluCount_NR = value
                NotifyPropertyChanged("DupPluCount_NR")
            ElseIf (m_DupPluCount_NR IsNot Nothing) And (value Is Nothing) Then
                m_DupPluCount_NR = value
                NotifyPropertyChanged("DupPluCount_NR")
            ElseIf (value IsNot Nothing) AndAlso (m_DupPluCount_NR IsNot Nothing) AndAlso (Not value.Equals(m_DupPluCount_NR)) Then
                m_DupPluCount_NR = value
                NotifyPropertyChanged("DupPluCount_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Label_Format_TX and Label_Format2_TX are independent. Setting one leaves the other as it
    ''' was.
    ''' </summary>
    Public Property Label_Format_TX As String
        Get
            Return m_Label_Format_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Label_Format_TX)) Then
                m_Label_Format_TX = value
                NotifyPropertyChanged("Label_Format_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Label_Format_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Label_Format_TX = value
                NotifyPropertyChanged("Label_Format_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Label_Format_TX)) AndAlso (Not value.Equals(m_Label_Format_TX)) Then
                m_Label_Format_TX = value
                NotifyPropertyChanged("Label_Format_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored on its own. Nothing here links it to the tare weight values.
    ''' </summary>
    Public Property Force_Tare_YN As String
        Get
            Return m_Force_Tare_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Force_Tare_YN)) Then
                m_Force_Tare_YN = value
                NotifyPropertyChanged("Force_Tare_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Force_Tare_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Force_Tare_YN = value
                NotifyPropertyChanged("Force_Tare_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Force_Tare_YN)) AndAlso (Not value.Equals(m_Force_Tare_YN)) Then
                m_Force_Tare_YN = value
                NotifyPropertyChanged("Force_Tare_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any non-empty text is stored. No lookup or format check is made.
    ''' </summary>
    Public Property Product_Group_TX As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Product_Group_TX)) Then
                m_Product_Group_TX = value
                NotifyPropertyChanged("Product_Group_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Product_Group_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Product_Group_TX = value
                NotifyPropertyChanged("Product_Group_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Product_Group_TX)) AndAlso (Not value.Equals(m_Product_Group_TX)) Then
                m_Product_Group_TX = value
                NotifyPropertyChanged("Product_Group_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Has no rule of its own and is copied in every transfer path alongside Label_Format_TX.
    ''' </summary>
    Public Property Label_Format2_TX As String
        Get
            Return m_Label_Format2_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Label_Format2_TX)) Then
                m_Label_Format2_TX = value
                NotifyPropertyChanged("Label_Format2_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Label_Format2_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Label_Format2_TX = value
                NotifyPropertyChanged("Label_Format2_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Label_Format2_TX)) AndAlso (Not value.Equals(m_Label_Format2_TX)) Then
                m_Label_Format2_TX = value
                NotifyPropertyChanged("Label_Format2_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text with no check, stored under the usual string setter rule.
    ''' </summary>
    Public Property Serving_Size_Name_TX As String
        Get
            Return m_Serving_Size_Name_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Serving_Size_Name_TX)) Then
                m_Serving_Size_Name_TX = value
                NotifyPropertyChanged("Serving_Size_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Serving_Size_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Serving_Size_Name_TX = value
                NotifyPropertyChanged("Serving_Size_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Serving_Size_Name_TX)) AndAlso (Not value.Equals(m_Serving_Size_Name_TX)) Then
                m_Serving_Size_Name_TX = value
                NotifyPropertyChanged("Serving_Size_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as text, so "2.5" and "2.50" differ and count as a change, unlike the decimal
    ''' properties, which compare by value.
    ''' </summary>
    Public Property Serving_Size_Per_Container_TX As String
        Get
            Return m_Serving_Size_Per_Container_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX)) Then
                m_Serving_Size_Per_Container_TX = value
                NotifyPropertyChanged("Serving_Size_Per_Container_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Serving_Size_Per_Container_TX = value
                NotifyPropertyChanged("Serving_Size_Per_Container_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX)) AndAlso (Not value.Equals(m_Serving_Size_Per_Container_TX)) Then
                m_Serving_Size_Per_Container_TX = value
                NotifyPropertyChanged("Serving_Size_Per_Container_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not linked to Product_Life_TX. Setting the flag does not check or change that text.
    ''' </summary>
    Public Property Force_Product_Life_YN As String
        Get
            Return m_Force_Product_Life_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Force_Product_Life_YN)) Then
                m_Force_Product_Life_YN = value
                NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Force_Product_Life_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Force_Product_Life_YN = value
                NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Force_Product_Life_YN)) AndAlso (Not value.Equals(m_Force_Product_Life_YN)) Then
                m_Force_Product_Life_YN = value
                NotifyPropertyChanged("Force_Product_Life_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not linked to Shelf_Life_TX. The flag and the text are stored independently.
    ''' </summary>
    Public Property Force_Shelf_Life_YN As String
        Get
            Return m_Force_Shelf_Life_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Force_Shelf_Life_YN)) Then
                m_Force_Shelf_Life_YN = value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Force_Shelf_Life_YN = value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN)) AndAlso (Not value.Equals(m_Force_Shelf_Life_YN)) Then
                m_Force_Shelf_Life_YN = value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original properties return the m_Org values from the last AcceptChanges, not the
    ''' pre-edit snapshot from BeginEdit.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID As Nullable(Of Decimal)
        Get
            ' Returned straight from the field. Nullable is a value type, so the caller gets its
            ' own copy, the same result the Item_ID getter builds behind its Nothing check.
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX As String
        Get
            ' Compare this with Name_TX to see a change that has not been accepted. After "Ham" is
            ' accepted and "Roast" is set, Name_TX is "Roast" and this still returns "Ham".
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDesc_TX As String
        Get
            Return m_OrgDesc_TX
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

    Public ReadOnly Property OriginalUPC As String
        Get
            Return m_OrgUPC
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

    Public ReadOnly Property OriginalDept_Num_ID As Nullable(Of Decimal)
        Get
            ' A department accepted as 12 stays 12 here even after Dept_Num_ID is set to -3 and
            ' Validate flags it.
            Return m_OrgDept_Num_ID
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

    Public ReadOnly Property OriginalInvatron_Code_TX As String
        Get
            Return m_OrgInvatron_Code_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDiscontinued_YN As String
        Get
            Return m_OrgDiscontinued_YN
        End Get
    End Property

    Public ReadOnly Property OriginalTransmitToScale_YN As String
        Get
            ' Reports the flag as of the last AcceptChanges, which can differ from the value that
            ' currently gates the PLU rules.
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

    Public ReadOnly Property OriginalRef_Custom_ID As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Custom_ID
        End Get
    End Property

    Public ReadOnly Property OriginalReg_Price_NR As Nullable(Of Decimal)
        Get
            Return m_OrgReg_Price_NR
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Qty_NR As Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalPLU_TX As String
        Get
            Return m_OrgPLU_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_NR As Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalDupPluCount_NR As Nullable(Of Decimal)
        Get
            ' Returns the count as it stood at the last AcceptChanges. A count set later leaves
            ' this value unchanged.
            Return m_OrgDupPluCount_NR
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

    Public ReadOnly Property OriginalLabel_Format2_TX As String
        Get
            Return m_OrgLabel_Format2_TX
        End Get
    End Property

    Public ReadOnly Property OriginalServing_Size_Name_TX As String
        Get
            Return m_OrgServing_Size_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalServing_Size_Per_Container_TX As String
        Get
            Return m_OrgServing_Size_Per_Container_TX
        End Get
    End Property

    Public ReadOnly Property OriginalForce_Product_Life_YN As String
        Get
            Return m_OrgForce_Product_Life_YN
        End Get
    End Property

    Public ReadOnly Property OriginalForce_Shelf_Life_YN As String
        Get
            Return m_OrgForce_Shelf_Life_YN
        End Get
    End Property

    ''' <summary>
    ''' The key is Item_ID, so it is Nothing until an id is assigned.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Item_ID is boxed into Object. A Nullable that holds a value boxes as a plain
            ' Decimal, and an empty one boxes as Nothing, so callers see either a Decimal or
            ' Nothing.
            Return Item_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so afterwards the Original values equal the loaded ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_ScaleItems)
        ' For example, a DTO with Amnt_NR 4.25 leaves both Amnt_NR and OriginalAmnt_NR at 4.25
        ' once the call returns.
        LoadDataFromDto(dto, True)
    End Sub


    ''' <summary>
    ''' Values go through the setters, so the setter rules apply. A DTO string of "" leaves a field
    ''' that holds Nothing as Nothing, and only values that differ from the current ones raise
    ''' notifications. A dto of Nothing throws at the first member access. When Accept is False, the
    ''' Original values keep their previous baseline and can differ from what was just loaded.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_ScaleItems, ByVal Accept As Boolean)
        ' Every setter below runs between StartDataLoad and EndDataLoad, so each
        ' NotifyPropertyChanged call happens inside that bracket.
        Me.StartDataLoad()
        ' The DTO reference itself is kept, not a copy.
        m_Dto = dto
        ' Taken from the DTO, so a later GetDto hands back the same identifier.
        Me.DtoGUID = dto.DtoGUID
        ' Taken straight from the DTO before any field value. It is not part of the m_Org baseline
        ' or the BeginEdit snapshot.
        Me.IsDeleted = dto.IsDeleted
        ' Loading a DTO whose Item_ID is Nothing into a record that has one takes the setter's
        ' second branch and clears it, so PkId becomes Nothing.
        Me.Item_ID = dto.Item_ID
        ' Set before Override_Desc_YN, so when this notification is raised the description flag
        ' still holds the record's previous value.
        Me.Name_TX = dto.Name_TX
        Me.Desc_TX = dto.Desc_TX
        Me.Category_ID = dto.Category_ID
        Me.Sub_Category_ID = dto.Sub_Category_ID
        Me.Style_TX = dto.Style_TX
        Me.Size_TX = dto.Size_TX
        Me.Ref_Unit_CD = dto.Ref_Unit_CD
        Me.Color_ID = dto.Color_ID
        Me.Mfg_ID = dto.Mfg_ID
        Me.Ref_Item_CD = dto.Ref_Item_CD
        Me.Image_Url_TX = dto.Image_Url_TX
        Me.Tax_YN = dto.Tax_YN
        Me.Fract_YN = dto.Fract_YN
        Me.Prompt_For_Price_YN = dto.Prompt_For_Price_YN
        Me.POS_Discountable_YN = dto.POS_Discountable_YN
        Me.Variable_Weight_YN = dto.Variable_Weight_YN
        Me.Food_Stamps_YN = dto.Food_Stamps_YN
        Me.Rain_Check_YN = dto.Rain_Check_YN
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Activ_YN = dto.Activ_YN
        Me.UPC_TX = dto.UPC_TX
        Me.UPC = dto.UPC
        Me.Color = dto.Color
        Me.ItemType = dto.ItemType
        Me.Override_Desc_YN = dto.Override_Desc_YN
        Me.Scale_Desc_TX = dto.Scale_Desc_TX
        Me.Wrapped_Tare_Wght_NR = dto.Wrapped_Tare_Wght_NR
        Me.Unwrapped_Tare_Wght_NR = dto.Unwrapped_Tare_Wght_NR
        Me.Ingredients_TX = dto.Ingredients_TX
        Me.Dept_Num_ID = dto.Dept_Num_ID
        Me.Ingredients_ID = dto.Ingredients_ID
        Me.Shelf_Life_TX = dto.Shelf_Life_TX
        Me.Product_Life_TX = dto.Product_Life_TX
        Me.Invatron_Code_TX = dto.Invatron_Code_TX
        Me.Discontinued_YN = dto.Discontinued_YN
        ' Set before PLU_TX, so the flag already holds the loaded value when PLU_TX changes.
        Me.TransmitToScale_YN = dto.TransmitToScale_YN
        Me.CalculateQtyFromPrice_YN = dto.CalculateQtyFromPrice_YN
        Me.SendSpecialPrices_YN = dto.SendSpecialPrices_YN
        Me.Custom = dto.Custom
        Me.Unit_Name_TX = dto.Unit_Name_TX
        Me.Deposit_Item_ID = dto.Deposit_Item_ID
        Me.Tax1_ID = dto.Tax1_ID
        Me.Tax2_ID = dto.Tax2_ID
        Me.Tax3_ID = dto.Tax3_ID
        Me.Ref_Custom_ID = dto.Ref_Custom_ID
        Me.Reg_Price_NR = dto.Reg_Price_NR
        Me.Inventory_Qty_NR = dto.Inventory_Qty_NR
        Me.PLU_TX = dto.PLU_TX
        Me.Amnt_NR = dto.Amnt_NR
        ' Set after PLU_TX, so at PLU_TX's notification the count is still the previous one.
        ' Reordering these two changes what is current at that moment.
        Me.DupPluCount_NR = dto.DupPluCount_NR
        Me.Label_Format_TX = dto.Label_Format_TX
        Me.Force_Tare_YN = dto.Force_Tare_YN
        Me.Product_Group_TX = dto.Product_Group_TX
        Me.Label_Format2_TX = dto.Label_Format2_TX
        Me.Serving_Size_Name_TX = dto.Serving_Size_Name_TX
        Me.Serving_Size_Per_Container_TX = dto.Serving_Size_Per_Container_TX
        Me.Force_Product_Life_YN = dto.Force_Product_Life_YN
        Me.Force_Shelf_Life_YN = dto.Force_Shelf_Life_YN
        ' Closes the load bracket before AcceptChanges, so the baseline is taken after loading has
        ' ended.
        Me.EndDataLoad()
        ' The baseline is set after every field has been loaded and before LoadDataInChildDtos
        ' runs.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Runs whether Accept is True or False.
        Me.LoadDataInChildDtos()
    End Sub


    ''' <summary>
    ''' Builds a fresh DTO on every call and replaces m_Dto with it. IsInserted takes precedence, so
    ''' an inserted record is sent with IsInserted and never with HasChanges. A record that is
    ''' neither inserted nor changed leaves both flags as a new dtoV_ScaleItems starts.
    ''' </summary>
    Public Function GetDto() As dtoV_ScaleItems
        ' Any DTO built by an earlier call is no longer referenced by m_Dto after this line.
        m_Dto = New dtoV_ScaleItems
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is sent as it stands whatever the insert and change flags say, so a record
        ' that is both deleted and inserted carries both flags.
        m_Dto.IsDeleted = Me.IsDeleted
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            ' GetDto does not call AcceptChanges. Building a DTO leaves the record's change state
            ' and baseline as they were.
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.Item_ID = Me.Item_ID
        ' Strings go out exactly as held. A name blanked with "" is sent as "", while one never
        ' set is sent as Nothing.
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
        m_Dto.Image_Url_TX = Me.Image_Url_TX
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
        m_Dto.UPC_TX = Me.UPC_TX
        m_Dto.UPC = Me.UPC
        m_Dto.Color = Me.Color
        m_Dto.ItemType = Me.ItemType
        m_Dto.Override_Desc_YN = Me.Override_Desc_YN
        m_Dto.Scale_Desc_TX = Me.Scale_Desc_TX
        m_Dto.Wrapped_Tare_Wght_NR = Me.Wrapped_Tare_Wght_NR
        m_Dto.Unwrapped_Tare_Wght_NR = Me.Unwrapped_Tare_Wght_NR
        m_Dto.Ingredients_TX = Me.Ingredients_TX
        m_Dto.Dept_Num_ID = Me.Dept_Num_ID
        m_Dto.Ingredients_ID = Me.Ingredients_ID
        m_Dto.Shelf_Life_TX = Me.Shelf_Life_TX
        m_Dto.Product_Life_TX = Me.Product_Life_TX
        m_Dto.Invatron_Code_TX = Me.Invatron_Code_TX
        m_Dto.Discontinued_YN = Me.Discontinued_YN
        m_Dto.TransmitToScale_YN = Me.TransmitToScale_YN
        m_Dto.CalculateQtyFromPrice_YN = Me.CalculateQtyFromPrice_YN
        m_Dto.SendSpecialPrices_YN = Me.SendSpecialPrices_YN
        m_Dto.Custom = Me.Custom
        m_Dto.Unit_Name_TX = Me.Unit_Name_TX
        m_Dto.Deposit_Item_ID = Me.Deposit_Item_ID
        m_Dto.Tax1_ID = Me.Tax1_ID
        m_Dto.Tax2_ID = Me.Tax2_ID
        m_Dto.Tax3_ID = Me.Tax3_ID
        m_Dto.Ref_Custom_ID = Me.Ref_Custom_ID
        m_Dto.Reg_Price_NR = Me.Reg_Price_NR
        m_Dto.Inventory_Qty_NR = Me.Inventory_Qty_NR
        ' The PLU text is sent as stored, leading zeros included. No numeric conversion happens on
        ' the way out.
        m_Dto.PLU_TX = Me.PLU_TX
        m_Dto.Amnt_NR = Me.Amnt_NR
        ' The duplicate count is sent back as well, even though nothing in this class computes it.
        m_Dto.DupPluCount_NR = Me.DupPluCount_NR
        m_Dto.Label_Format_TX = Me.Label_Format_TX
        m_Dto.Force_Tare_YN = Me.Force_Tare_YN
        m_Dto.Product_Group_TX = Me.Product_Group_TX
        m_Dto.Label_Format2_TX = Me.Label_Format2_TX
        m_Dto.Serving_Size_Name_TX = Me.Serving_Size_Name_TX
        m_Dto.Serving_Size_Per_Container_TX = Me.Serving_Size_Per_Container_TX
        m_Dto.Force_Product_Life_YN = Me.Force_Product_Life_YN
        m_Dto.Force_Shelf_Life_YN = Me.Force_Shelf_Life_YN
        ' Runs after m_Dto points at this call's DTO and its fields are filled.
        Me.GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the current values into a new record built with New(). IsDeleted, ParentList, edit
    ''' state and the m_Org baseline are not copied, so the copy's Original values are not the
    ''' source's. Values go through the setters, so NotifyPropertyChanged runs on the copy for each
    ''' value that differs from what LoadNew left.
    ''' </summary>
    Public Function GetClone() As V_ScaleItems
        ' New() runs LoadNew, so the copy starts from whatever LoadNew sets. Each value below
        ' reaches the copy through its setter.
        Dim clone As New V_ScaleItems()
        ' A fresh identifier, so the copy carries its own DtoGUID into any DTO it builds rather
        ' than the source's.
        clone.DtoGUID = System.Guid.NewGuid()
        ' The key is copied unchanged, so the source and the copy report the same PkId.
        clone.Item_ID = Me.Item_ID
        ' If the copy's Name_TX is Nothing after LoadNew and the source holds "", the setter
        ' stores nothing and the copy keeps Nothing. The same holds for each string property
        ' copied below.
        clone.Name_TX = Me.Name_TX
        clone.Desc_TX = Me.Desc_TX
        clone.Category_ID = Me.Category_ID
        clone.Sub_Category_ID = Me.Sub_Category_ID
        clone.Style_TX = Me.Style_TX
        clone.Size_TX = Me.Size_TX
        clone.Ref_Unit_CD = Me.Ref_Unit_CD
        clone.Color_ID = Me.Color_ID
        clone.Mfg_ID = Me.Mfg_ID
        clone.Ref_Item_CD = Me.Ref_Item_CD
        clone.Image_Url_TX = Me.Image_Url_TX
        clone.Tax_YN = Me.Tax_YN
        clone.Fract_YN = Me.Fract_YN
        clone.Prompt_For_Price_YN = Me.Prompt_For_Price_YN
        clone.POS_Discountable_YN = Me.POS_Discountable_YN
        clone.Variable_Weight_YN = Me.Variable_Weight_YN
        clone.Food_Stamps_YN = Me.Food_Stamps_YN
        clone.Rain_Check_YN = Me.Rain_Check_YN
        clone.Creat_BY = Me.Creat_BY
        clone.Creat_DT = Me.Creat_DT
        clone.Mod_BY = Me.Mod_BY
        clone.Mod_DT = Me.Mod_DT
        clone.Activ_YN = Me.Activ_YN
        clone.UPC_TX = Me.UPC_TX
        clone.UPC = Me.UPC
        clone.Color = Me.Color
        clone.ItemType = Me.ItemType
        clone.Override_Desc_YN = Me.Override_Desc_YN
        clone.Scale_Desc_TX = Me.Scale_Desc_TX
        clone.Wrapped_Tare_Wght_NR = Me.Wrapped_Tare_Wght_NR
        clone.Unwrapped_Tare_Wght_NR = Me.Unwrapped_Tare_Wght_NR
        clone.Ingredients_TX = Me.Ingredients_TX
        ' No Validate call is made here, and m_ErrorList is not copied. The copy's messages are
        ' not the source's until Validate runs on the copy.
        clone.Dept_Num_ID = Me.Dept_Num_ID
        clone.Ingredients_ID = Me.Ingredients_ID
        clone.Shelf_Life_TX = Me.Shelf_Life_TX
        clone.Product_Life_TX = Me.Product_Life_TX
        clone.Invatron_Code_TX = Me.Invatron_Code_TX
        clone.Discontinued_YN = Me.Discontinued_YN
        clone.TransmitToScale_YN = Me.TransmitToScale_YN
        clone.CalculateQtyFromPrice_YN = Me.CalculateQtyFromPrice_YN
        clone.SendSpecialPrices_YN = Me.SendSpecialPrices_YN
        clone.Custom = Me.Custom
        clone.Unit_Name_TX = Me.Unit_Name_TX
        clone.Deposit_Item_ID = Me.Deposit_Item_ID
        clone.Tax1_ID = Me.Tax1_ID
        clone.Tax2_ID = Me.Tax2_ID
        clone.Tax3_ID = Me.Tax3_ID
        clone.Ref_Custom_ID = Me.Ref_Custom_ID
        clone.Reg_Price_NR = Me.Reg_Price_NR
        clone.Inventory_Qty_NR = Me.Inventory_Qty_NR
        ' PLU_TX, Item_ID, Dept_Num_ID, TransmitToScale_YN and DupPluCount_NR are copied
        ' unchanged. The copy meets the same duplicate-PLU conditions as the source once
        ' Validate("PLU_TX") runs on it.
        clone.PLU_TX = Me.PLU_TX
        clone.Amnt_NR = Me.Amnt_NR
        clone.DupPluCount_NR = Me.DupPluCount_NR
        clone.Label_Format_TX = Me.Label_Format_TX
        clone.Force_Tare_YN = Me.Force_Tare_YN
        clone.Product_Group_TX = Me.Product_Group_TX
        clone.Label_Format2_TX = Me.Label_Format2_TX
        clone.Serving_Size_Name_TX = Me.Serving_Size_Name_TX
        clone.Serving_Size_Per_Container_TX = Me.Serving_Size_Per_Container_TX
        clone.Force_Product_Life_YN = Me.Force_Product_Life_YN
        clone.Force_Shelf_Life_YN = Me.Force_Shelf_Life_YN
        ' The copy is returned with no ParentList set. A CancelEdit on it has no list to remove it
        ' from until a caller assigns one.
        Return clone
    End Function

End Class
