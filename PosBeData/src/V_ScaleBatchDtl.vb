Imports GalriVik
Imports PosCommon

''' <summary>
''' Holds one detail row as three parallel sets of private fields. The first set is the current
''' values behind the public properties. The Old set is filled by BeginEdit and written back by
''' CancelEdit. The Org set is filled by AcceptChanges and exposed by the Original* properties.
''' Public setters store a value and raise NotifyPropertyChanged only on a real change, while the
''' long constructor, AcceptChanges, BeginEdit and CancelEdit assign fields directly.
''' LoadDataFromDto fills the row from a dtoV_ScaleBatchDtl through the setters, GetDto builds a
''' fresh dto from the getters, and GetClone copies the data fields into a new instance.
''' </summary>
Public Class V_ScaleBatchDtl
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Goes through the property setters, so each default is stored and notified only when the
    ''' field is empty or holds a different value.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' Traced through the setter: with m_Activ_YN at Nothing, the first branch stores "Y". With
        ' "N", the third branch replaces it. With "y", the case-sensitive compare also replaces
        ' it. Each of those paths raises exactly one PropertyChanged for Activ_YN.
        Activ_YN = "Y"
        ' Runs after Activ_YN, so a handler reacting to the Activ_YN notification still sees the
        ' status value from before this call. A lower-case "open" differs from "OPEN" under the
        ' ordinal compare and is overwritten here.
        Ref_Batch_Status_CD = "OPEN"
    End Sub

    Private m_Selected As Boolean

    Private m_SuccessfullyTransmitted As Object

    Private m_AllowNutrifactsTransmit As Boolean

    ''' <summary>
    ''' Plain flag. It is not part of the edit or baseline snapshots, is not copied to the dto or
    ''' the clone, and its setter raises no PropertyChanged.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            Return m_Selected
        End Get
        Set(ByVal Value As Boolean)
            m_Selected = Value
        End Set
    End Property

    ''' <summary>
    ''' Same handling as Selected: no notification, no snapshot, no dto copy. Nothing in this class
    ''' ties it to Dont_Send_Nutrifacts_YN, which is stored and transmitted separately.
    ''' </summary>
    Public Property AllowNutrifactsTransmit() As Boolean
        Get
            Return m_AllowNutrifactsTransmit
        End Get
        Set(ByVal Value As Boolean)
            m_AllowNutrifactsTransmit = Value
        End Set
    End Property

    ''' <summary>
    ''' The local flags are set before LoadNew, so they already hold their defaults by the time the
    ''' base initialisation runs.
    ''' </summary>
    Public Sub New()
        ' While the base constructor runs, m_Selected and m_AllowNutrifactsTransmit still hold the
        ' Boolean default False. Only the assignments below give AllowNutrifactsTransmit its True
        ' value.
        MyBase.New()
        m_Selected = False
        m_SuccessfullyTransmitted = True
        m_AllowNutrifactsTransmit = True
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the fields directly and bypasses the property setters. No PropertyChanged is raised,
    ''' and empty strings are stored exactly as given, "" and Nothing alike. LoadNew is not called
    ''' here. The Original* and Old values stay Nothing until AcceptChanges or BeginEdit runs.
    ''' </summary>
    Public Sub New( _
         nScale_Batch_Dtl_ID As Nullable(Of Decimal), _
         nScale_Batch_ID As Nullable(Of Decimal), _
         nItem_ID As Nullable(Of Decimal), _
         nCreat_DT As Nullable(Of DateTime), _
         nCreat_BY As String, _
         nMod_DT As Nullable(Of DateTime), _
         nMod_BY As String, _
         nActiv_YN As String, _
         nLog_TX As String, _
         nRef_Batch_Status_CD As String, _
         nPLU_TX As String, _
         nUnit_Of_Measure_TX As String, _
         nItem_Action_TX As String, _
         nPrice_NR As Nullable(Of Decimal), _
         nDepartment_Number_TX As String, _
         nWrapped_Tare_NR As Nullable(Of Decimal), _
         nShelf_Life_TX As String, _
         nProduct_Life_TX As String, _
         nLabel_Format_TX As String, _
         nLabel_Format2_TX As String, _
         nUPC_TX As String, _
         nServing_Size_TX As String, _
         nServings_Per_Container_TX As String, _
         nIngredient_ID_TX As String, _
         nItem_Name_TX As String, _
         nTransmitToScale_YN As String, _
         nScale_Unit_Of_Measure_TX As String, _
         nReg_Price_NR As Nullable(Of Decimal), _
         nPrice_Type_TX As String, _
         nItem_Size_TX As String, _
         nProduct_Group_TX As String, _
         nForce_Tare_YN As String, _
         nNutrifact_ID_TX As String, _
         nScale_Batch_DT As Nullable(Of DateTime), _
         nStore_ID As Nullable(Of Decimal), _
         nDesc_Font_Size_NR As Nullable(Of Decimal), _
         nIngredient_Font_Size_NR As Nullable(Of Decimal), _
         nIngredients_TX As String, _
         nStore_Ingredients_TX As String, _
         nStore_Item_Name_TX As String, _
         nForce_Product_Life_YN As String, _
         nForce_Shelf_Life_YN As String, _
         nUnwrapped_Tare_NR As Nullable(Of Decimal), _
         nSuccessfully_Transmitted_YN As String, _
         ndeleteFromScale_YN As String, _
         nDont_Send_Nutrifacts_YN As String, _
         nVendorPartNo As String, _
         nVendor_Name_TX As String)

        ' The three local flags get the same defaults as in the parameterless constructor: not
        ' selected, and nutrition facts allowed.
        MyBase.New()
        m_Selected = False
        m_SuccessfullyTransmitted = True
        m_AllowNutrifactsTransmit = True

        ' The key goes straight into the field with no change check, so PkId can return it at
        ' once. Passing 12 makes PkId return a boxed 12, and passing Nothing makes PkId return
        ' Nothing.
        m_Scale_Batch_Dtl_ID = nScale_Batch_Dtl_ID
        m_Scale_Batch_ID = nScale_Batch_ID
        m_Item_ID = nItem_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        ' Taken exactly as passed. This constructor supplies no "Y" of its own, so an Activ_YN
        ' argument of Nothing leaves the property reading Nothing.
        m_Activ_YN = nActiv_YN
        m_Log_TX = nLog_TX
        ' No "OPEN" is filled in either. A Nothing argument leaves Ref_Batch_Status_CD Nothing,
        ' and "" stays "", keeping apart the two empty forms that the public setter treats as one.
        m_Ref_Batch_Status_CD = nRef_Batch_Status_CD
        m_PLU_TX = nPLU_TX
        m_Unit_Of_Measure_TX = nUnit_Of_Measure_TX
        m_Item_Action_TX = nItem_Action_TX
        ' Decimal values keep the scale the caller gave, because no setter comparison runs.
        ' Passing 2.50 stores 2.50, and a later assignment of 2.5 through Price_NR is then seen as
        ' no change, so the field keeps 2.50.
        m_Price_NR = nPrice_NR
        m_Department_Number_TX = nDepartment_Number_TX
        m_Wrapped_Tare_NR = nWrapped_Tare_NR
        m_Shelf_Life_TX = nShelf_Life_TX
        m_Product_Life_TX = nProduct_Life_TX
        m_Label_Format_TX = nLabel_Format_TX
        m_Label_Format2_TX = nLabel_Format2_TX
        m_UPC_TX = nUPC_TX
        m_Serving_Size_TX = nServing_Size_TX
        m_Servings_Per_Container_TX = nServings_Per_Container_TX
        m_Ingredient_ID_TX = nIngredient_ID_TX
        m_Item_Name_TX = nItem_Name_TX
        m_TransmitToScale_YN = nTransmitToScale_YN
        m_Scale_Unit_Of_Measure_TX = nScale_Unit_Of_Measure_TX
        m_Reg_Price_NR = nReg_Price_NR
        m_Price_Type_TX = nPrice_Type_TX
        m_Item_Size_TX = nItem_Size_TX
        m_Product_Group_TX = nProduct_Group_TX
        m_Force_Tare_YN = nForce_Tare_YN
        m_Nutrifact_ID_TX = nNutrifact_ID_TX
        ' Dates keep their DateTimeKind exactly as passed, since the tick-only comparison in the
        ' setter is not involved on this path.
        m_Scale_Batch_DT = nScale_Batch_DT
        m_Store_ID = nStore_ID
        m_Desc_Font_Size_NR = nDesc_Font_Size_NR
        m_Ingredient_Font_Size_NR = nIngredient_Font_Size_NR
        m_Ingredients_TX = nIngredients_TX
        m_Store_Ingredients_TX = nStore_Ingredients_TX
        m_Store_Item_Name_TX = nStore_Item_Name_TX
        m_Force_Product_Life_YN = nForce_Product_Life_YN
        m_Force_Shelf_Life_YN = nForce_Shelf_Life_YN
        m_Unwrapped_Tare_NR = nUnwrapped_Tare_NR
        m_Successfully_Transmitted_YN = nSuccessfully_Transmitted_YN
        m_deleteFromScale_YN = ndeleteFromScale_YN
        m_Dont_Send_Nutrifacts_YN = nDont_Send_Nutrifacts_YN
        m_VendorPartNo = nVendorPartNo
        m_Vendor_Name_TX = nVendor_Name_TX
    End Sub

    ''' <summary>
    ''' Friend, so code in this assembly can set it without the property. CancelEdit removes this
    ''' object from this list when a new object is cancelled.
    ''' </summary>
    Friend m_ParentList As V_ScaleBatchDtlCollection
    ''' <summary>
    ''' Assigning ParentList only records the reference and does not add this object to the
    ''' collection. Setting it to Nothing means a later CancelEdit on a new object removes nothing.
    ''' </summary>
    Public Property ParentList() As V_ScaleBatchDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_ScaleBatchDtlCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the baseline that the Original* properties return. This method does
    ''' not touch the edit snapshot or m_Editing. Accepting during an open edit leaves the Old
    ''' values as they were taken at BeginEdit.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Strings are immutable and the nullables are value types, so each plain assignment here
        ' fixes the baseline. Later edits to the current fields cannot change what the Original*
        ' properties return.
        m_OrgScale_Batch_Dtl_ID = m_Scale_Batch_Dtl_ID
        m_OrgScale_Batch_ID = m_Scale_Batch_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        ' Worked example: Activ_YN is "Y" when this runs and is then set to "N". OriginalActiv_YN
        ' still reads "Y" until this method runs again, after which both read "N".
        m_OrgActiv_YN = m_Activ_YN
        m_OrgLog_TX = m_Log_TX
        m_OrgRef_Batch_Status_CD = m_Ref_Batch_Status_CD
        m_OrgPLU_TX = m_PLU_TX
        m_OrgUnit_Of_Measure_TX = m_Unit_Of_Measure_TX
        m_OrgItem_Action_TX = m_Item_Action_TX
        ' The baseline keeps the decimal scale of the current value, so a current 2.50 becomes an
        ' OriginalPrice_NR of 2.50, not 2.5.
        m_OrgPrice_NR = m_Price_NR
        m_OrgDepartment_Number_TX = m_Department_Number_TX
        m_OrgWrapped_Tare_NR = m_Wrapped_Tare_NR
        m_OrgShelf_Life_TX = m_Shelf_Life_TX
        m_OrgProduct_Life_TX = m_Product_Life_TX
        m_OrgLabel_Format_TX = m_Label_Format_TX
        m_OrgLabel_Format2_TX = m_Label_Format2_TX
        m_OrgUPC_TX = m_UPC_TX
        m_OrgServing_Size_TX = m_Serving_Size_TX
        m_OrgServings_Per_Container_TX = m_Servings_Per_Container_TX
        m_OrgIngredient_ID_TX = m_Ingredient_ID_TX
        m_OrgItem_Name_TX = m_Item_Name_TX
        m_OrgTransmitToScale_YN = m_TransmitToScale_YN
        m_OrgScale_Unit_Of_Measure_TX = m_Scale_Unit_Of_Measure_TX
        m_OrgReg_Price_NR = m_Reg_Price_NR
        m_OrgPrice_Type_TX = m_Price_Type_TX
        m_OrgItem_Size_TX = m_Item_Size_TX
        m_OrgProduct_Group_TX = m_Product_Group_TX
        m_OrgForce_Tare_YN = m_Force_Tare_YN
        m_OrgNutrifact_ID_TX = m_Nutrifact_ID_TX
        m_OrgScale_Batch_DT = m_Scale_Batch_DT
        m_OrgStore_ID = m_Store_ID
        m_OrgDesc_Font_Size_NR = m_Desc_Font_Size_NR
        m_OrgIngredient_Font_Size_NR = m_Ingredient_Font_Size_NR
        m_OrgIngredients_TX = m_Ingredients_TX
        m_OrgStore_Ingredients_TX = m_Store_Ingredients_TX
        m_OrgStore_Item_Name_TX = m_Store_Item_Name_TX
        m_OrgForce_Product_Life_YN = m_Force_Product_Life_YN
        m_OrgForce_Shelf_Life_YN = m_Force_Shelf_Life_YN
        m_OrgUnwrapped_Tare_NR = m_Unwrapped_Tare_NR
        m_OrgSuccessfully_Transmitted_YN = m_Successfully_Transmitted_YN
        m_OrgdeleteFromScale_YN = m_deleteFromScale_YN
        m_OrgDont_Send_Nutrifacts_YN = m_Dont_Send_Nutrifacts_YN
        m_OrgVendorPartNo = m_VendorPartNo
        m_OrgVendor_Name_TX = m_Vendor_Name_TX

        ' The base call runs only after every Original* field has been set to the current value.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' BeginEdit followed by CancelEdit with no setter calls in between leaves every field as it
    ''' was. No PropertyChanged is raised, since both sides of the copy are direct field writes.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes a snapshot. Later calls made before CancelEdit
        ' leave it alone, so a cancel returns to the state at the first BeginEdit, not at the most
        ' recent one.
        If Not (m_Editing) Then
            ' The copies read the fields, not the getters, so each Old value is exact: "" stays
            ' "", Nothing stays Nothing, and a decimal keeps its scale.
            m_OldScale_Batch_Dtl_ID = m_Scale_Batch_Dtl_ID
            m_OldScale_Batch_ID = m_Scale_Batch_ID
            m_OldItem_ID = m_Item_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldLog_TX = m_Log_TX
            m_OldRef_Batch_Status_CD = m_Ref_Batch_Status_CD
            m_OldPLU_TX = m_PLU_TX
            m_OldUnit_Of_Measure_TX = m_Unit_Of_Measure_TX
            m_OldItem_Action_TX = m_Item_Action_TX
            ' Example: Price_NR is 2.5, then BeginEdit, set 3, BeginEdit again, set 4, and finally
            ' CancelEdit. The second BeginEdit skipped this copy, so m_OldPrice_NR still holds
            ' 2.5, and 2.5 is what comes back.
            m_OldPrice_NR = m_Price_NR
            m_OldDepartment_Number_TX = m_Department_Number_TX
            m_OldWrapped_Tare_NR = m_Wrapped_Tare_NR
            m_OldShelf_Life_TX = m_Shelf_Life_TX
            m_OldProduct_Life_TX = m_Product_Life_TX
            m_OldLabel_Format_TX = m_Label_Format_TX
            m_OldLabel_Format2_TX = m_Label_Format2_TX
            m_OldUPC_TX = m_UPC_TX
            m_OldServing_Size_TX = m_Serving_Size_TX
            m_OldServings_Per_Container_TX = m_Servings_Per_Container_TX
            m_OldIngredient_ID_TX = m_Ingredient_ID_TX
            m_OldItem_Name_TX = m_Item_Name_TX
            m_OldTransmitToScale_YN = m_TransmitToScale_YN
            m_OldScale_Unit_Of_Measure_TX = m_Scale_Unit_Of_Measure_TX
            m_OldReg_Price_NR = m_Reg_Price_NR
            m_OldPrice_Type_TX = m_Price_Type_TX
            m_OldItem_Size_TX = m_Item_Size_TX
            m_OldProduct_Group_TX = m_Product_Group_TX
            m_OldForce_Tare_YN = m_Force_Tare_YN
            m_OldNutrifact_ID_TX = m_Nutrifact_ID_TX
            m_OldScale_Batch_DT = m_Scale_Batch_DT
            m_OldStore_ID = m_Store_ID
            m_OldDesc_Font_Size_NR = m_Desc_Font_Size_NR
            m_OldIngredient_Font_Size_NR = m_Ingredient_Font_Size_NR
            m_OldIngredients_TX = m_Ingredients_TX
            m_OldStore_Ingredients_TX = m_Store_Ingredients_TX
            m_OldStore_Item_Name_TX = m_Store_Item_Name_TX
            m_OldForce_Product_Life_YN = m_Force_Product_Life_YN
            m_OldForce_Shelf_Life_YN = m_Force_Shelf_Life_YN
            m_OldUnwrapped_Tare_NR = m_Unwrapped_Tare_NR
            m_OldSuccessfully_Transmitted_YN = m_Successfully_Transmitted_YN
            m_OlddeleteFromScale_YN = m_deleteFromScale_YN
            m_OldDont_Send_Nutrifacts_YN = m_Dont_Send_Nutrifacts_YN
            m_OldVendorPartNo = m_VendorPartNo
            m_OldVendor_Name_TX = m_Vendor_Name_TX
        End If

        ' Set on every call, including the repeated ones, so the guard above skips the copy until
        ' CancelEdit clears it.
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' The restore writes the fields directly, not through the properties, so no
        ' PropertyChanged is raised for the values put back. Only the fields that BeginEdit copied
        ' are restored. Selected, AllowNutrifactsTransmit, DtoGUID and ParentList keep their
        ' current values.
        If m_Editing Then
            ' Because the key is restored too, PkId follows it. With key 5 at BeginEdit and 9 set
            ' during the edit, PkId returns 5 again after this line.
            m_Scale_Batch_Dtl_ID = m_OldScale_Batch_Dtl_ID
            m_Scale_Batch_ID = m_OldScale_Batch_ID
            m_Item_ID = m_OldItem_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            ' Writing the field directly puts back the exact Old value, including which empty form
            ' it had. A field that was Nothing at BeginEdit and was then set to "A" returns to
            ' Nothing, not "".
            m_Activ_YN = m_OldActiv_YN
            m_Log_TX = m_OldLog_TX
            m_Ref_Batch_Status_CD = m_OldRef_Batch_Status_CD
            m_PLU_TX = m_OldPLU_TX
            m_Unit_Of_Measure_TX = m_OldUnit_Of_Measure_TX
            m_Item_Action_TX = m_OldItem_Action_TX
            ' A price of 2.50 at BeginEdit comes back as 2.50 with its scale, even if 3 was set in
            ' between.
            m_Price_NR = m_OldPrice_NR
            m_Department_Number_TX = m_OldDepartment_Number_TX
            m_Wrapped_Tare_NR = m_OldWrapped_Tare_NR
            m_Shelf_Life_TX = m_OldShelf_Life_TX
            m_Product_Life_TX = m_OldProduct_Life_TX
            m_Label_Format_TX = m_OldLabel_Format_TX
            m_Label_Format2_TX = m_OldLabel_Format2_TX
            m_UPC_TX = m_OldUPC_TX
            m_Serving_Size_TX = m_OldServing_Size_TX
            m_Servings_Per_Container_TX = m_OldServings_Per_Container_TX
            m_Ingredient_ID_TX = m_OldIngredient_ID_TX
            m_Item_Name_TX = m_OldItem_Name_TX
            m_TransmitToScale_YN = m_OldTransmitToScale_YN
            m_Scale_Unit_Of_Measure_TX = m_OldScale_Unit_Of_Measure_TX
            m_Reg_Price_NR = m_OldReg_Price_NR
            m_Price_Type_TX = m_OldPrice_Type_TX
            m_Item_Size_TX = m_OldItem_Size_TX
            m_Product_Group_TX = m_OldProduct_Group_TX
            m_Force_Tare_YN = m_OldForce_Tare_YN
            m_Nutrifact_ID_TX = m_OldNutrifact_ID_TX
            m_Scale_Batch_DT = m_OldScale_Batch_DT
            m_Store_ID = m_OldStore_ID
            m_Desc_Font_Size_NR = m_OldDesc_Font_Size_NR
            m_Ingredient_Font_Size_NR = m_OldIngredient_Font_Size_NR
            m_Ingredients_TX = m_OldIngredients_TX
            m_Store_Ingredients_TX = m_OldStore_Ingredients_TX
            m_Store_Item_Name_TX = m_OldStore_Item_Name_TX
            m_Force_Product_Life_YN = m_OldForce_Product_Life_YN
            m_Force_Shelf_Life_YN = m_OldForce_Shelf_Life_YN
            m_Unwrapped_Tare_NR = m_OldUnwrapped_Tare_NR
            m_Successfully_Transmitted_YN = m_OldSuccessfully_Transmitted_YN
            m_deleteFromScale_YN = m_OlddeleteFromScale_YN
            m_Dont_Send_Nutrifacts_YN = m_OldDont_Send_Nutrifacts_YN
            m_VendorPartNo = m_OldVendorPartNo
            ' After the last restore, every current field equals its Old value. The Org baseline
            ' and the Original* properties are not touched by the cancel.
            m_Vendor_Name_TX = m_OldVendor_Name_TX
        End If

        ' This test sits outside the m_Editing check. CancelEdit on a new object removes it from
        ' its parent list even when BeginEdit was never called. When no parent list is set,
        ' nothing is removed. The field restore above runs before the removal.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' This method leaves m_ParentList set after the call, so a second CancelEdit on the
            ' same new object calls Remove on that list again.
            m_ParentList.Remove(Me)
        End If

        ' Cleared on every call, even when no edit was open, so the next BeginEdit takes a fresh
        ' snapshot.
        m_Editing = False
    End Sub

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Not part of the edit snapshots, so CancelEdit leaves it as it is. LoadDataFromDto and GetDto
    ''' carry it in both directions, and GetClone gives the clone a new one.
    ''' </summary>
    Public Property [DtoGUID]() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the dto last loaded or last built. Both LoadDataFromDto and GetDto replace it.
    ''' </summary>
    Private m_Dto As dtoV_ScaleBatchDtl

    ''' <summary>
    ''' Current values. Each field has an Old twin, used by BeginEdit and CancelEdit, and an Org
    ''' twin, used by AcceptChanges. A new field must be added to both twins, to the long
    ''' constructor, to AcceptChanges, BeginEdit and CancelEdit, and to LoadDataFromDto, GetDto and
    ''' GetClone, or it will drop out of that step.
    ''' </summary>
    Private m_Scale_Batch_Dtl_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Like every Nullable(Of Decimal) field here, it accepts any decimal with no range check, so a
    ''' zero or negative batch key is stored like any other value.
    ''' </summary>
    Private m_Scale_Batch_ID As Nullable(Of Decimal)

    Private m_Item_ID As Nullable(Of Decimal)

    Private m_Creat_DT As Nullable(Of DateTime)

    Private m_Creat_BY As String

    Private m_Mod_DT As Nullable(Of DateTime)

    Private m_Mod_BY As String

    ''' <summary>
    ''' Text flag. LoadDefaults sets it to "Y" through the property, while the long constructor,
    ''' CancelEdit and the baseline copies write this field directly.
    ''' </summary>
    Private m_Activ_YN As String

    Private m_Log_TX As String

    Private m_Ref_Batch_Status_CD As String

    Private m_PLU_TX As String

    Private m_Unit_Of_Measure_TX As String

    Private m_Item_Action_TX As String

    Private m_Price_NR As Nullable(Of Decimal)

    Private m_Department_Number_TX As String

    Private m_Wrapped_Tare_NR As Nullable(Of Decimal)

    Private m_Shelf_Life_TX As String

    Private m_Product_Life_TX As String

    Private m_Label_Format_TX As String

    Private m_Label_Format2_TX As String

    Private m_UPC_TX As String

    Private m_Serving_Size_TX As String

    Private m_Servings_Per_Container_TX As String

    Private m_Ingredient_ID_TX As String

    Private m_Item_Name_TX As String

    ''' <summary>
    ''' Held as text, not Boolean. Any non-empty string is a distinct value, so "Y", "y" and "Yes"
    ''' are three different states to the setter.
    ''' </summary>
    Private m_TransmitToScale_YN As String

    Private m_Scale_Unit_Of_Measure_TX As String

    Private m_Reg_Price_NR As Nullable(Of Decimal)

    Private m_Price_Type_TX As String

    Private m_Item_Size_TX As String

    Private m_Product_Group_TX As String

    Private m_Force_Tare_YN As String

    Private m_Nutrifact_ID_TX As String

    Private m_Scale_Batch_DT As Nullable(Of DateTime)

    Private m_Store_ID As Nullable(Of Decimal)

    Private m_Desc_Font_Size_NR As Nullable(Of Decimal)

    Private m_Ingredient_Font_Size_NR As Nullable(Of Decimal)

    Private m_Ingredients_TX As String

    Private m_Store_Ingredients_TX As String

    Private m_Store_Item_Name_TX As String

    Private m_Force_Product_Life_YN As String

    Private m_Force_Shelf_Life_YN As String

    Private m_Unwrapped_Tare_NR As Nullable(Of Decimal)

    Private m_Successfully_Transmitted_YN As String

    Private m_deleteFromScale_YN As String

    Private m_Dont_Send_Nutrifacts_YN As String

    ''' <summary>
    ''' The only data field whose name carries no type suffix. The property, the dto member and the
    ''' notification string all use the same bare name.
    ''' </summary>
    Private m_VendorPartNo As String

    Private m_Vendor_Name_TX As String

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit and written back by CancelEdit. These values mean
    ''' nothing unless an edit has been opened since the object was built.
    ''' </summary>
    Private m_OldScale_Batch_Dtl_ID As Nullable(Of Decimal)

    Private m_OldScale_Batch_ID As Nullable(Of Decimal)

    Private m_OldItem_ID As Nullable(Of Decimal)

    Private m_OldCreat_DT As Nullable(Of DateTime)

    Private m_OldCreat_BY As String

    Private m_OldMod_DT As Nullable(Of DateTime)

    Private m_OldMod_BY As String

    Private m_OldActiv_YN As String

    Private m_OldLog_TX As String

    Private m_OldRef_Batch_Status_CD As String

    Private m_OldPLU_TX As String

    Private m_OldUnit_Of_Measure_TX As String

    Private m_OldItem_Action_TX As String

    ''' <summary>
    ''' Holds the price exactly as it was at the first BeginEdit, scale included. CancelEdit puts
    ''' this back without any equality test.
    ''' </summary>
    Private m_OldPrice_NR As Nullable(Of Decimal)

    Private m_OldDepartment_Number_TX As String

    Private m_OldWrapped_Tare_NR As Nullable(Of Decimal)

    Private m_OldShelf_Life_TX As String

    Private m_OldProduct_Life_TX As String

    Private m_OldLabel_Format_TX As String

    Private m_OldLabel_Format2_TX As String

    Private m_OldUPC_TX As String

    Private m_OldServing_Size_TX As String

    Private m_OldServings_Per_Container_TX As String

    Private m_OldIngredient_ID_TX As String

    Private m_OldItem_Name_TX As String

    Private m_OldTransmitToScale_YN As String

    Private m_OldScale_Unit_Of_Measure_TX As String

    Private m_OldReg_Price_NR As Nullable(Of Decimal)

    Private m_OldPrice_Type_TX As String

    Private m_OldItem_Size_TX As String

    Private m_OldProduct_Group_TX As String

    Private m_OldForce_Tare_YN As String

    Private m_OldNutrifact_ID_TX As String

    Private m_OldScale_Batch_DT As Nullable(Of DateTime)

    Private m_OldStore_ID As Nullable(Of Decimal)

    Private m_OldDesc_Font_Size_NR As Nullable(Of Decimal)

    Private m_OldIngredient_Font_Size_NR As Nullable(Of Decimal)

    Private m_OldIngredients_TX As String

    Private m_OldStore_Ingredients_TX As String

    Private m_OldStore_Item_Name_TX As String

    Private m_OldForce_Product_Life_YN As String

    Private m_OldForce_Shelf_Life_YN As String

    Private m_OldUnwrapped_Tare_NR As Nullable(Of Decimal)

    Private m_OldSuccessfully_Transmitted_YN As String

    Private m_OlddeleteFromScale_YN As String

    Private m_OldDont_Send_Nutrifacts_YN As String

    Private m_OldVendorPartNo As String

    Private m_OldVendor_Name_TX As String

    ''' <summary>
    ''' Baseline set by AcceptChanges and exposed read-only through the Original* properties. These
    ''' fields hold Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgScale_Batch_Dtl_ID As Nullable(Of Decimal)

    Private m_OrgScale_Batch_ID As Nullable(Of Decimal)

    Private m_OrgItem_ID As Nullable(Of Decimal)

    Private m_OrgCreat_DT As Nullable(Of DateTime)

    Private m_OrgCreat_BY As String

    Private m_OrgMod_DT As Nullable(Of DateTime)

    Private m_OrgMod_BY As String

    Private m_OrgActiv_YN As String

    Private m_OrgLog_TX As String

    Private m_OrgRef_Batch_Status_CD As String

    Private m_OrgPLU_TX As String

    Private m_OrgUnit_Of_Measure_TX As String

    Private m_OrgItem_Action_TX As String

    Private m_OrgPrice_NR As Nullable(Of Decimal)

    Private m_OrgDepartment_Number_TX As String

    Private m_OrgWrapped_Tare_NR As Nullable(Of Decimal)

    Private m_OrgShelf_Life_TX As String

    Private m_OrgProduct_Life_TX As String

    Private m_OrgLabel_Format_TX As String

    Private m_OrgLabel_Format2_TX As String

    Private m_OrgUPC_TX As String

    Private m_OrgServing_Size_TX As String

    Private m_OrgServings_Per_Container_TX As String

    Private m_OrgIngredient_ID_TX As String

    Private m_OrgItem_Name_TX As String

    Private m_OrgTransmitToScale_YN As String

    Private m_OrgScale_Unit_Of_Measure_TX As String

    Private m_OrgReg_Price_NR As Nullable(Of Decimal)

    Private m_OrgPrice_Type_TX As String

    Private m_OrgItem_Size_TX As String

    Private m_OrgProduct_Group_TX As String

    Private m_OrgForce_Tare_YN As String

    Private m_OrgNutrifact_ID_TX As String

    Private m_OrgScale_Batch_DT As Nullable(Of DateTime)

    Private m_OrgStore_ID As Nullable(Of Decimal)

    Private m_OrgDesc_Font_Size_NR As Nullable(Of Decimal)

    Private m_OrgIngredient_Font_Size_NR As Nullable(Of Decimal)

    Private m_OrgIngredients_TX As String

    Private m_OrgStore_Ingredients_TX As String

    Private m_OrgStore_Item_Name_TX As String

    Private m_OrgForce_Product_Life_YN As String

    Private m_OrgForce_Shelf_Life_YN As String

    Private m_OrgUnwrapped_Tare_NR As Nullable(Of Decimal)

    Private m_OrgSuccessfully_Transmitted_YN As String

    Private m_OrgdeleteFromScale_YN As String

    Private m_OrgDont_Send_Nutrifacts_YN As String

    Private m_OrgVendorPartNo As String

    Private m_OrgVendor_Name_TX As String

    Public Property [Scale_Batch_Dtl_ID]() As Nullable(Of Decimal)
        Get
            ' Same result as returning the field: an empty field comes back as Nothing, otherwise
            ' the value is wrapped again.
            If Not m_Scale_Batch_Dtl_ID.HasValue Then
                Return Nothing
            Else
                ' .Value is read only on this branch, where HasValue is True, so the getter never
                ' throws InvalidOperationException for an empty field.
                Return m_Scale_Batch_Dtl_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' A change is one of three cases: the field gains a value, loses it, or both hold
            ' values that differ. Two empty values fall through with no store and no event, so
            ' assigning Nothing twice notifies at most once. PkId reads this property, so a change
            ' here also changes PkId.
            If (Value.HasValue And Not m_Scale_Batch_Dtl_ID.HasValue) Then
                ' Example: with the field at Nothing, a Value of 12 lands here, stores 12 and
                ' notifies once. Assigning 12 again later reaches the third test, which finds the
                ' two equal and does nothing.
                m_Scale_Batch_Dtl_ID = Value
                ' The string passed to NotifyPropertyChanged must match the property name exactly.
                ' Renaming a property means changing every literal in its setter as well.
                NotifyPropertyChanged("Scale_Batch_Dtl_ID")
            ElseIf (m_Scale_Batch_Dtl_ID.HasValue And Not Value.HasValue) Then
                ' Example: with the field at 12, a Value of Nothing lands here, clears the field
                ' and notifies. A second Nothing then matches no branch.
                m_Scale_Batch_Dtl_ID = Value
                NotifyPropertyChanged("Scale_Batch_Dtl_ID")
            ElseIf (Value.HasValue AndAlso m_Scale_Batch_Dtl_ID.HasValue AndAlso Not Value.Equals(m_Scale_Batch_Dtl_ID)) Then
                ' Example: with the field at 12, a Value of 13 fails the first two tests because
                ' both have values. This branch alone stores 13 and notifies.
                m_Scale_Batch_Dtl_ID = Value
                NotifyPropertyChanged("Scale_Batch_Dtl_ID")
            End If
        End Set
    End Property

    Public Property [Scale_Batch_ID]() As Nullable(Of Decimal)
        Get
            If Not m_Scale_Batch_ID.HasValue Then
                Return Nothing
            Else
                Return m_Scale_Batch_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Setting Nothing on a field that holds a value clears it and notifies once. Setting
            ' Nothing again on an empty field is skipped.
            If (Value.HasValue And Not m_Scale_Batch_ID.HasValue) Then
                m_Scale_Batch_ID = Value
                ' NotifyPropertyChanged runs after the store in each branch, so a handler that
                ' reads Scale_Batch_ID during the event already sees the new value.
                NotifyPropertyChanged("Scale_Batch_ID")
            ElseIf (m_Scale_Batch_ID.HasValue And Not Value.HasValue) Then
                m_Scale_Batch_ID = Value
                NotifyPropertyChanged("Scale_Batch_ID")
            ElseIf (Value.HasValue AndAlso m_Scale_Batch_ID.HasValue AndAlso Not Value.Equals(m_Scale_Batch_ID)) Then
                m_Scale_Batch_ID = Value
                NotifyPropertyChanged("Scale_Batch_ID")
            End If
        End Set
    End Property

    Public Property [Item_ID]() As Nullable(Of Decimal)
        Get
            ' Return Nothing in a getter typed Nullable(Of Decimal) yields a nullable with
            ' HasValue False, not a zero, so an empty Item_ID never reads as 0.
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Whole-number ids compare by value, so 7 and 7.0 are the same id and raise no event.
            If (Value.HasValue And Not m_Item_ID.HasValue) Then
                m_Item_ID = Value
                ' Nothing here checks Item_ID against Scale_Batch_ID or Store_ID. Each key field
                ' is compared and stored on its own.
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue And Not Value.HasValue) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID)) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property [Creat_DT]() As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' DateTime.Equals compares ticks only and ignores Kind. A value with the same ticks
            ' but a different Kind (UTC against local) is not stored and raises nothing, so the
            ' field keeps its old Kind.
            If (Value.HasValue And Not m_Creat_DT.HasValue) Then
                ' Time differences count down to the tick. Two times one millisecond apart differ
                ' by 10,000 ticks, so the later value is stored and notified.
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue And Not Value.HasValue) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT)) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property [Creat_BY]() As String
        Get
            ' Returns the stored string unchanged. A caller can see "" or Nothing depending on how
            ' the field was last filled, even though the setter treats the two alike.
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same empty value in this setter. Switching between them
            ' stores nothing and raises no PropertyChanged, so a field holding Nothing stays
            ' Nothing when set to "", and the reverse. Non-empty values are compared with
            ' String.Equals, which is ordinal and case-sensitive, so "abc" to "ABC" counts as a
            ' change and notifies.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                ' Example: with the field at Nothing, a Value of "abc" takes this first branch.
                ' With the field at "abc", a Value of "" takes the second branch, stores "" and
                ' notifies.
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY)) Then
                ' No trimming is done, so "abc " with a trailing space differs from "abc" and is
                ' stored with the space.
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property [Mod_DT]() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' Nothing in this class sets Mod_DT or Mod_BY when another field changes. They move
            ' only when assigned directly or loaded from a dto.
            If (Value.HasValue And Not m_Mod_DT.HasValue) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue And Not Value.HasValue) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT)) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property [Mod_BY]() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Mod_BY and Creat_BY are set independently. Assigning one never fills or clears the
            ' other.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property [Activ_YN]() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' LoadDefaults sets "Y". The comparison is case-sensitive, so "y" counts as a
            ' different value and is stored as given.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
                ' Clearing Activ_YN to "" or Nothing leaves an empty flag. In this class only
                ' LoadDefaults puts "Y" back.
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property [Log_TX]() As String
        Get
            Return m_Log_TX
        End Get
        Set(ByVal Value As String)
            ' Log text is compared in full with an ordinal Equals. A single changed character
            ' anywhere in a long entry counts as a change and replaces the whole string.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Log_TX)) Then
                m_Log_TX = Value
                NotifyPropertyChanged("Log_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Log_TX) And String.IsNullOrEmpty(Value)) Then
                m_Log_TX = Value
                NotifyPropertyChanged("Log_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Log_TX) AndAlso Not Value.Equals(m_Log_TX)) Then
                m_Log_TX = Value
                NotifyPropertyChanged("Log_TX")
            End If
        End Set
    End Property

    Public Property [Ref_Batch_Status_CD]() As String
        Get
            Return m_Ref_Batch_Status_CD
        End Get
        Set(ByVal Value As String)
            ' LoadDefaults sets "OPEN". Clearing it to Nothing or "" notifies once, and a later
            ' switch between those two empty forms does not.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Batch_Status_CD)) Then
                m_Ref_Batch_Status_CD = Value
                NotifyPropertyChanged("Ref_Batch_Status_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Batch_Status_CD) And String.IsNullOrEmpty(Value)) Then
                m_Ref_Batch_Status_CD = Value
                NotifyPropertyChanged("Ref_Batch_Status_CD")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Batch_Status_CD) AndAlso Not Value.Equals(m_Ref_Batch_Status_CD)) Then
                ' Example: "OPEN" to "X" takes this third branch and notifies. "OPEN" to "OPEN"
                ' matches no branch and raises nothing.
                m_Ref_Batch_Status_CD = Value
                NotifyPropertyChanged("Ref_Batch_Status_CD")
            End If
        End Set
    End Property

    Public Property [PLU_TX]() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal Value As String)
            ' Kept as text, so leading zeros survive: "0042" and "42" are different values here.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PLU_TX)) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            ElseIf (Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(Value)) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) AndAlso Not Value.Equals(m_PLU_TX)) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            End If
        End Set
    End Property

    Public Property [Unit_Of_Measure_TX]() As String
        Get
            Return m_Unit_Of_Measure_TX
        End Get
        Set(ByVal Value As String)
            ' Compared independently of Scale_Unit_Of_Measure_TX. Setting one never reads or
            ' changes the other.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Of_Measure_TX)) Then
                m_Unit_Of_Measure_TX = Value
                NotifyPropertyChanged("Unit_Of_Measure_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Unit_Of_Measure_TX) And String.IsNullOrEmpty(Value)) Then
                m_Unit_Of_Measure_TX = Value
                NotifyPropertyChanged("Unit_Of_Measure_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Of_Measure_TX) AndAlso Not Value.Equals(m_Unit_Of_Measure_TX)) Then
                m_Unit_Of_Measure_TX = Value
                NotifyPropertyChanged("Unit_Of_Measure_TX")
            End If
        End Set
    End Property

    Public Property [Item_Action_TX]() As String
        Get
            Return m_Item_Action_TX
        End Get
        Set(ByVal Value As String)
            ' Any non-empty text is accepted. Nothing here restricts Item_Action_TX to a fixed set
            ' of codes.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Action_TX)) Then
                m_Item_Action_TX = Value
                NotifyPropertyChanged("Item_Action_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Item_Action_TX) And String.IsNullOrEmpty(Value)) Then
                m_Item_Action_TX = Value
                NotifyPropertyChanged("Item_Action_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Action_TX) AndAlso Not Value.Equals(m_Item_Action_TX)) Then
                m_Item_Action_TX = Value
                NotifyPropertyChanged("Item_Action_TX")
            End If
        End Set
    End Property

    Public Property [Price_NR]() As Nullable(Of Decimal)
        Get
            If Not m_Price_NR.HasValue Then
                Return Nothing
            Else
                Return m_Price_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Nullable(Of Decimal).Equals compares numeric value and ignores trailing zeros.
            ' Setting 2.50 while the field holds 2.5 is therefore not a change: the field keeps
            ' 2.5, with its original scale, and no PropertyChanged is raised. Anything that
            ' formats the price from this field sees the scale it already had.
            If (Value.HasValue And Not m_Price_NR.HasValue) Then
                m_Price_NR = Value
                NotifyPropertyChanged("Price_NR")
            ElseIf (m_Price_NR.HasValue And Not Value.HasValue) Then
                m_Price_NR = Value
                NotifyPropertyChanged("Price_NR")
            ElseIf (Value.HasValue AndAlso m_Price_NR.HasValue AndAlso Not Value.Equals(m_Price_NR)) Then
                ' Example: with the field at 2.5, a Value of 2.51 is numerically different, so
                ' this branch stores 2.51 and notifies.
                m_Price_NR = Value
                NotifyPropertyChanged("Price_NR")
            End If
        End Set
    End Property

    Public Property [Department_Number_TX]() As String
        Get
            Return m_Department_Number_TX
        End Get
        Set(ByVal Value As String)
            ' Kept as text, so "07" and "7" are different department values to this setter. The
            ' decimal fields, by contrast, treat 7 and 7.00 as equal.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Department_Number_TX)) Then
                m_Department_Number_TX = Value
                NotifyPropertyChanged("Department_Number_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Department_Number_TX) And String.IsNullOrEmpty(Value)) Then
                m_Department_Number_TX = Value
                NotifyPropertyChanged("Department_Number_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Department_Number_TX) AndAlso Not Value.Equals(m_Department_Number_TX)) Then
                m_Department_Number_TX = Value
                NotifyPropertyChanged("Department_Number_TX")
            End If
        End Set
    End Property

    Public Property [Wrapped_Tare_NR]() As Nullable(Of Decimal)
        Get
            If Not m_Wrapped_Tare_NR.HasValue Then
                Return Nothing
            Else
                Return m_Wrapped_Tare_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Zero is a value, distinct from Nothing. Going from Nothing to 0 is a change and
            ' notifies, and going from 0 back to Nothing clears the field.
            If (Value.HasValue And Not m_Wrapped_Tare_NR.HasValue) Then
                m_Wrapped_Tare_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_NR")
            ElseIf (m_Wrapped_Tare_NR.HasValue And Not Value.HasValue) Then
                m_Wrapped_Tare_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_NR")
            ElseIf (Value.HasValue AndAlso m_Wrapped_Tare_NR.HasValue AndAlso Not Value.Equals(m_Wrapped_Tare_NR)) Then
                ' Example: a tare of 0.02 set to 0.020 is numerically equal, so the field keeps
                ' 0.02 and no event is raised.
                m_Wrapped_Tare_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_NR")
            End If
        End Set
    End Property

    Public Property [Shelf_Life_TX]() As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(ByVal Value As String)
            ' Shelf life is stored as text and never parsed here, so "3" and "03" differ.
            ' Force_Shelf_Life_YN has no effect on what this setter accepts.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Shelf_Life_TX)) Then
                m_Shelf_Life_TX = Value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Shelf_Life_TX) And String.IsNullOrEmpty(Value)) Then
                m_Shelf_Life_TX = Value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Shelf_Life_TX) AndAlso Not Value.Equals(m_Shelf_Life_TX)) Then
                m_Shelf_Life_TX = Value
                NotifyPropertyChanged("Shelf_Life_TX")
            End If
        End Set
    End Property

    Public Property [Product_Life_TX]() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(ByVal Value As String)
            ' Independent of Shelf_Life_TX and Force_Product_Life_YN. This setter reads neither.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Life_TX)) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Product_Life_TX) And String.IsNullOrEmpty(Value)) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Product_Life_TX) AndAlso Not Value.Equals(m_Product_Life_TX)) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            End If
        End Set
    End Property

    Public Property [Label_Format_TX]() As String
        Get
            Return m_Label_Format_TX
        End Get
        Set(ByVal Value As String)
            ' The two label format fields are separate. Setting Label_Format_TX leaves
            ' Label_Format2_TX as it is, and each raises its own notification name.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Label_Format_TX)) Then
                m_Label_Format_TX = Value
                NotifyPropertyChanged("Label_Format_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Label_Format_TX) And String.IsNullOrEmpty(Value)) Then
                m_Label_Format_TX = Value
                NotifyPropertyChanged("Label_Format_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Label_Format_TX) AndAlso Not Value.Equals(m_Label_Format_TX)) Then
                m_Label_Format_TX = Value
                NotifyPropertyChanged("Label_Format_TX")
            End If
        End Set
    End Property

    Public Property [Label_Format2_TX]() As String
        Get
            Return m_Label_Format2_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Label_Format2_TX)) Then
                m_Label_Format2_TX = Value
                NotifyPropertyChanged("Label_Format2_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Label_Format2_TX) And String.IsNullOrEmpty(Value)) Then
                m_Label_Format2_TX = Value
                NotifyPropertyChanged("Label_Format2_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Label_Format2_TX) AndAlso Not Value.Equals(m_Label_Format2_TX)) Then
                m_Label_Format2_TX = Value
                NotifyPropertyChanged("Label_Format2_TX")
            End If
        End Set
    End Property

    Public Property [UPC_TX]() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal Value As String)
            ' Whitespace is not treated as empty. A value of "  " is stored and compared exactly
            ' as given.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property

    Public Property [Serving_Size_TX]() As String
        Get
            Return m_Serving_Size_TX
        End Get
        Set(ByVal Value As String)
            ' Case matters for this text: "1 cup" to "1 Cup" counts as a change and notifies.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Serving_Size_TX)) Then
                m_Serving_Size_TX = Value
                NotifyPropertyChanged("Serving_Size_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Serving_Size_TX) And String.IsNullOrEmpty(Value)) Then
                m_Serving_Size_TX = Value
                NotifyPropertyChanged("Serving_Size_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Serving_Size_TX) AndAlso Not Value.Equals(m_Serving_Size_TX)) Then
                m_Serving_Size_TX = Value
                NotifyPropertyChanged("Serving_Size_TX")
            End If
        End Set
    End Property

    Public Property [Servings_Per_Container_TX]() As String
        Get
            Return m_Servings_Per_Container_TX
        End Get
        Set(ByVal Value As String)
            ' Held as text, so "4" and "4.0" are different values here, whereas the decimal
            ' properties would treat 4 and 4.0 as equal.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Servings_Per_Container_TX)) Then
                m_Servings_Per_Container_TX = Value
                NotifyPropertyChanged("Servings_Per_Container_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Servings_Per_Container_TX) And String.IsNullOrEmpty(Value)) Then
                m_Servings_Per_Container_TX = Value
                NotifyPropertyChanged("Servings_Per_Container_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Servings_Per_Container_TX) AndAlso Not Value.Equals(m_Servings_Per_Container_TX)) Then
                m_Servings_Per_Container_TX = Value
                NotifyPropertyChanged("Servings_Per_Container_TX")
            End If
        End Set
    End Property

    Public Property [Ingredient_ID_TX]() As String
        Get
            Return m_Ingredient_ID_TX
        End Get
        Set(ByVal Value As String)
            ' An id kept as text and compared exactly. It is separate from Ingredients_TX, and
            ' changing one does not touch the other.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ingredient_ID_TX)) Then
                m_Ingredient_ID_TX = Value
                NotifyPropertyChanged("Ingredient_ID_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Ingredient_ID_TX) And String.IsNullOrEmpty(Value)) Then
                m_Ingredient_ID_TX = Value
                NotifyPropertyChanged("Ingredient_ID_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ingredient_ID_TX) AndAlso Not Value.Equals(m_Ingredient_ID_TX)) Then
                m_Ingredient_ID_TX = Value
                NotifyPropertyChanged("Ingredient_ID_TX")
            End If
        End Set
    End Property

    Public Property [Item_Name_TX]() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Compared ordinally, so two spellings that look alike but use different character
            ' sequences count as a change. An example is a precomposed accented letter against a
            ' base letter plus a combining mark.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Name_TX)) Then
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Item_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Name_TX) AndAlso Not Value.Equals(m_Item_Name_TX)) Then
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            End If
        End Set
    End Property

    Public Property [TransmitToScale_YN]() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal Value As String)
            ' Example: "Y" to "N" fails the first two tests because both strings are non-empty.
            ' The third branch then stores "N" and notifies.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_TransmitToScale_YN)) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf (Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(Value)) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_TransmitToScale_YN) AndAlso Not Value.Equals(m_TransmitToScale_YN)) Then
                m_TransmitToScale_YN = Value
                NotifyPropertyChanged("TransmitToScale_YN")
            End If
        End Set
    End Property

    Public Property [Scale_Unit_Of_Measure_TX]() As String
        Get
            Return m_Scale_Unit_Of_Measure_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Scale_Unit_Of_Measure_TX)) Then
                m_Scale_Unit_Of_Measure_TX = Value
                NotifyPropertyChanged("Scale_Unit_Of_Measure_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Scale_Unit_Of_Measure_TX) And String.IsNullOrEmpty(Value)) Then
                m_Scale_Unit_Of_Measure_TX = Value
                NotifyPropertyChanged("Scale_Unit_Of_Measure_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Scale_Unit_Of_Measure_TX) AndAlso Not Value.Equals(m_Scale_Unit_Of_Measure_TX)) Then
                m_Scale_Unit_Of_Measure_TX = Value
                NotifyPropertyChanged("Scale_Unit_Of_Measure_TX")
            End If
        End Set
    End Property

    Public Property [Reg_Price_NR]() As Nullable(Of Decimal)
        Get
            If Not m_Reg_Price_NR.HasValue Then
                Return Nothing
            Else
                Return m_Reg_Price_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Compared on its own. No setter here reads Price_NR, so the two prices can differ or
            ' be empty independently.
            If (Value.HasValue And Not m_Reg_Price_NR.HasValue) Then
                m_Reg_Price_NR = Value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf (m_Reg_Price_NR.HasValue And Not Value.HasValue) Then
                m_Reg_Price_NR = Value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf (Value.HasValue AndAlso m_Reg_Price_NR.HasValue AndAlso Not Value.Equals(m_Reg_Price_NR)) Then
                m_Reg_Price_NR = Value
                NotifyPropertyChanged("Reg_Price_NR")
            End If
        End Set
    End Property

    Public Property [Price_Type_TX]() As String
        Get
            Return m_Price_Type_TX
        End Get
        Set(ByVal Value As String)
            ' Any non-empty text is stored. Nothing here checks Price_Type_TX against Price_NR or
            ' Reg_Price_NR.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Price_Type_TX)) Then
                m_Price_Type_TX = Value
                NotifyPropertyChanged("Price_Type_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Price_Type_TX) And String.IsNullOrEmpty(Value)) Then
                m_Price_Type_TX = Value
                NotifyPropertyChanged("Price_Type_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Price_Type_TX) AndAlso Not Value.Equals(m_Price_Type_TX)) Then
                m_Price_Type_TX = Value
                NotifyPropertyChanged("Price_Type_TX")
            End If
        End Set
    End Property

    Public Property [Item_Size_TX]() As String
        Get
            Return m_Item_Size_TX
        End Get
        Set(ByVal Value As String)
            ' Item size is text and is not compared with Unit_Of_Measure_TX or
            ' Scale_Unit_Of_Measure_TX.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Size_TX)) Then
                m_Item_Size_TX = Value
                NotifyPropertyChanged("Item_Size_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Item_Size_TX) And String.IsNullOrEmpty(Value)) Then
                m_Item_Size_TX = Value
                NotifyPropertyChanged("Item_Size_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Size_TX) AndAlso Not Value.Equals(m_Item_Size_TX)) Then
                m_Item_Size_TX = Value
                NotifyPropertyChanged("Item_Size_TX")
            End If
        End Set
    End Property

    Public Property [Product_Group_TX]() As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(ByVal Value As String)
            ' Product group text is stored exactly as given, with no trimming or case folding.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Group_TX)) Then
                m_Product_Group_TX = Value
                NotifyPropertyChanged("Product_Group_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Product_Group_TX) And String.IsNullOrEmpty(Value)) Then
                m_Product_Group_TX = Value
                NotifyPropertyChanged("Product_Group_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Product_Group_TX) AndAlso Not Value.Equals(m_Product_Group_TX)) Then
                m_Product_Group_TX = Value
                NotifyPropertyChanged("Product_Group_TX")
            End If
        End Set
    End Property

    Public Property [Force_Tare_YN]() As String
        Get
            Return m_Force_Tare_YN
        End Get
        Set(ByVal Value As String)
            ' Setting this flag does not read or change Wrapped_Tare_NR or Unwrapped_Tare_NR. The
            ' tare values move only through their own setters and the direct field writes.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Force_Tare_YN)) Then
                m_Force_Tare_YN = Value
                NotifyPropertyChanged("Force_Tare_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Force_Tare_YN) And String.IsNullOrEmpty(Value)) Then
                m_Force_Tare_YN = Value
                NotifyPropertyChanged("Force_Tare_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Force_Tare_YN) AndAlso Not Value.Equals(m_Force_Tare_YN)) Then
                m_Force_Tare_YN = Value
                NotifyPropertyChanged("Force_Tare_YN")
            End If
        End Set
    End Property

    Public Property [Nutrifact_ID_TX]() As String
        Get
            Return m_Nutrifact_ID_TX
        End Get
        Set(ByVal Value As String)
            ' Set independently of Dont_Send_Nutrifacts_YN and AllowNutrifactsTransmit. This
            ' setter reads neither.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Nutrifact_ID_TX)) Then
                m_Nutrifact_ID_TX = Value
                NotifyPropertyChanged("Nutrifact_ID_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Nutrifact_ID_TX) And String.IsNullOrEmpty(Value)) Then
                m_Nutrifact_ID_TX = Value
                NotifyPropertyChanged("Nutrifact_ID_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Nutrifact_ID_TX) AndAlso Not Value.Equals(m_Nutrifact_ID_TX)) Then
                m_Nutrifact_ID_TX = Value
                NotifyPropertyChanged("Nutrifact_ID_TX")
            End If
        End Set
    End Property

    Public Property [Scale_Batch_DT]() As Nullable(Of DateTime)
        Get
            If Not m_Scale_Batch_DT.HasValue Then
                Return Nothing
            Else
                Return m_Scale_Batch_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' Same tick-only comparison as Creat_DT: a value that differs only in Kind is not
            ' stored.
            If (Value.HasValue And Not m_Scale_Batch_DT.HasValue) Then
                m_Scale_Batch_DT = Value
                NotifyPropertyChanged("Scale_Batch_DT")
            ElseIf (m_Scale_Batch_DT.HasValue And Not Value.HasValue) Then
                m_Scale_Batch_DT = Value
                NotifyPropertyChanged("Scale_Batch_DT")
            ElseIf (Value.HasValue AndAlso m_Scale_Batch_DT.HasValue AndAlso Not Value.Equals(m_Scale_Batch_DT)) Then
                m_Scale_Batch_DT = Value
                NotifyPropertyChanged("Scale_Batch_DT")
            End If
        End Set
    End Property

    Public Property [Store_ID]() As Nullable(Of Decimal)
        Get
            ' Reading an empty Store_ID gives a nullable with HasValue False. Callers that need a
            ' number must test HasValue before using .Value.
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Store_ID is compared like the other keys, but PkId never reads it. Changing it
            ' leaves PkId as it was, and two rows with the same Scale_Batch_Dtl_ID share a PkId
            ' whatever their Store_ID.
            If (Value.HasValue And Not m_Store_ID.HasValue) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf (m_Store_ID.HasValue And Not Value.HasValue) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf (Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID)) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Public Property [Desc_Font_Size_NR]() As Nullable(Of Decimal)
        Get
            If Not m_Desc_Font_Size_NR.HasValue Then
                Return Nothing
            Else
                Return m_Desc_Font_Size_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Fractional sizes are allowed. 10 to 10.5 is a change, 10 to 10.0 is not, and in the
            ' second case the stored value keeps the scale it already had.
            If (Value.HasValue And Not m_Desc_Font_Size_NR.HasValue) Then
                m_Desc_Font_Size_NR = Value
                NotifyPropertyChanged("Desc_Font_Size_NR")
            ElseIf (m_Desc_Font_Size_NR.HasValue And Not Value.HasValue) Then
                m_Desc_Font_Size_NR = Value
                NotifyPropertyChanged("Desc_Font_Size_NR")
            ElseIf (Value.HasValue AndAlso m_Desc_Font_Size_NR.HasValue AndAlso Not Value.Equals(m_Desc_Font_Size_NR)) Then
                m_Desc_Font_Size_NR = Value
                NotifyPropertyChanged("Desc_Font_Size_NR")
            End If
        End Set
    End Property

    Public Property [Ingredient_Font_Size_NR]() As Nullable(Of Decimal)
        Get
            If Not m_Ingredient_Font_Size_NR.HasValue Then
                Return Nothing
            Else
                Return m_Ingredient_Font_Size_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' No link to Desc_Font_Size_NR. The two font sizes are compared and stored separately.
            If (Value.HasValue And Not m_Ingredient_Font_Size_NR.HasValue) Then
                m_Ingredient_Font_Size_NR = Value
                NotifyPropertyChanged("Ingredient_Font_Size_NR")
            ElseIf (m_Ingredient_Font_Size_NR.HasValue And Not Value.HasValue) Then
                m_Ingredient_Font_Size_NR = Value
                NotifyPropertyChanged("Ingredient_Font_Size_NR")
            ElseIf (Value.HasValue AndAlso m_Ingredient_Font_Size_NR.HasValue AndAlso Not Value.Equals(m_Ingredient_Font_Size_NR)) Then
                m_Ingredient_Font_Size_NR = Value
                NotifyPropertyChanged("Ingredient_Font_Size_NR")
            End If
        End Set
    End Property

    Public Property [Ingredients_TX]() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            ' Independent of Store_Ingredients_TX. Neither setter reads or clears the other.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ingredients_TX)) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(Value)) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ingredients_TX) AndAlso Not Value.Equals(m_Ingredients_TX)) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            End If
        End Set
    End Property

    Public Property [Store_Ingredients_TX]() As String
        Get
            Return m_Store_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Store_Ingredients_TX)) Then
                m_Store_Ingredients_TX = Value
                NotifyPropertyChanged("Store_Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Store_Ingredients_TX) And String.IsNullOrEmpty(Value)) Then
                m_Store_Ingredients_TX = Value
                NotifyPropertyChanged("Store_Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Ingredients_TX) AndAlso Not Value.Equals(m_Store_Ingredients_TX)) Then
                m_Store_Ingredients_TX = Value
                NotifyPropertyChanged("Store_Ingredients_TX")
            End If
        End Set
    End Property

    Public Property [Store_Item_Name_TX]() As String
        Get
            Return m_Store_Item_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Separate from Item_Name_TX. Setting a store name does not copy into or clear the
            ' other name.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Store_Item_Name_TX)) Then
                m_Store_Item_Name_TX = Value
                NotifyPropertyChanged("Store_Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Store_Item_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Store_Item_Name_TX = Value
                NotifyPropertyChanged("Store_Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Item_Name_TX) AndAlso Not Value.Equals(m_Store_Item_Name_TX)) Then
                m_Store_Item_Name_TX = Value
                NotifyPropertyChanged("Store_Item_Name_TX")
            End If
        End Set
    End Property

    Public Property [Force_Product_Life_YN]() As String
        Get
            Return m_Force_Product_Life_YN
        End Get
        Set(ByVal Value As String)
            ' Stored as text and not applied to Product_Life_TX. This setter changes nothing but
            ' its own field.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Force_Product_Life_YN)) Then
                m_Force_Product_Life_YN = Value
                NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Force_Product_Life_YN) And String.IsNullOrEmpty(Value)) Then
                m_Force_Product_Life_YN = Value
                NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Force_Product_Life_YN) AndAlso Not Value.Equals(m_Force_Product_Life_YN)) Then
                m_Force_Product_Life_YN = Value
                NotifyPropertyChanged("Force_Product_Life_YN")
            End If
        End Set
    End Property

    Public Property [Force_Shelf_Life_YN]() As String
        Get
            Return m_Force_Shelf_Life_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Force_Shelf_Life_YN)) Then
                m_Force_Shelf_Life_YN = Value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN) And String.IsNullOrEmpty(Value)) Then
                m_Force_Shelf_Life_YN = Value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN) AndAlso Not Value.Equals(m_Force_Shelf_Life_YN)) Then
                m_Force_Shelf_Life_YN = Value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            End If
        End Set
    End Property

    Public Property [Unwrapped_Tare_NR]() As Nullable(Of Decimal)
        Get
            If Not m_Unwrapped_Tare_NR.HasValue Then
                Return Nothing
            Else
                Return m_Unwrapped_Tare_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Independent of Wrapped_Tare_NR. Nothing here checks one tare against the other.
            If (Value.HasValue And Not m_Unwrapped_Tare_NR.HasValue) Then
                m_Unwrapped_Tare_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_NR")
            ElseIf (m_Unwrapped_Tare_NR.HasValue And Not Value.HasValue) Then
                m_Unwrapped_Tare_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_NR")
            ElseIf (Value.HasValue AndAlso m_Unwrapped_Tare_NR.HasValue AndAlso Not Value.Equals(m_Unwrapped_Tare_NR)) Then
                m_Unwrapped_Tare_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_NR")
            End If
        End Set
    End Property

    Public Property [Successfully_Transmitted_YN]() As String
        Get
            Return m_Successfully_Transmitted_YN
        End Get
        Set(ByVal Value As String)
            ' Example: "N" to "Y" takes the third branch and notifies. This field changes only
            ' through this property, LoadDataFromDto, and the direct writes in the long
            ' constructor and CancelEdit.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Successfully_Transmitted_YN)) Then
                m_Successfully_Transmitted_YN = Value
                NotifyPropertyChanged("Successfully_Transmitted_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Successfully_Transmitted_YN) And String.IsNullOrEmpty(Value)) Then
                m_Successfully_Transmitted_YN = Value
                NotifyPropertyChanged("Successfully_Transmitted_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Successfully_Transmitted_YN) AndAlso Not Value.Equals(m_Successfully_Transmitted_YN)) Then
                m_Successfully_Transmitted_YN = Value
                NotifyPropertyChanged("Successfully_Transmitted_YN")
            End If
        End Set
    End Property

    Public Property [deleteFromScale_YN]() As String
        Get
            Return m_deleteFromScale_YN
        End Get
        Set(ByVal Value As String)
            ' The property name starts with a lower-case letter, and the notification string
            ' matches it exactly, case included.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_deleteFromScale_YN)) Then
                m_deleteFromScale_YN = Value
                NotifyPropertyChanged("deleteFromScale_YN")
            ElseIf (Not String.IsNullOrEmpty(m_deleteFromScale_YN) And String.IsNullOrEmpty(Value)) Then
                m_deleteFromScale_YN = Value
                NotifyPropertyChanged("deleteFromScale_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_deleteFromScale_YN) AndAlso Not Value.Equals(m_deleteFromScale_YN)) Then
                m_deleteFromScale_YN = Value
                NotifyPropertyChanged("deleteFromScale_YN")
            End If
        End Set
    End Property

    Public Property [Dont_Send_Nutrifacts_YN]() As String
        Get
            Return m_Dont_Send_Nutrifacts_YN
        End Get
        Set(ByVal Value As String)
            ' A flag kept as text. Like the other _YN fields, any non-empty string is accepted and
            ' stored exactly as given.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dont_Send_Nutrifacts_YN)) Then
                m_Dont_Send_Nutrifacts_YN = Value
                NotifyPropertyChanged("Dont_Send_Nutrifacts_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Dont_Send_Nutrifacts_YN) And String.IsNullOrEmpty(Value)) Then
                m_Dont_Send_Nutrifacts_YN = Value
                NotifyPropertyChanged("Dont_Send_Nutrifacts_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dont_Send_Nutrifacts_YN) AndAlso Not Value.Equals(m_Dont_Send_Nutrifacts_YN)) Then
                m_Dont_Send_Nutrifacts_YN = Value
                NotifyPropertyChanged("Dont_Send_Nutrifacts_YN")
            End If
        End Set
    End Property

    Public Property [VendorPartNo]() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal Value As String)
            ' Part numbers are compared ordinally, so "A1" to "a1" counts as a change and
            ' notifies.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_VendorPartNo)) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf (Not String.IsNullOrEmpty(m_VendorPartNo) And String.IsNullOrEmpty(Value)) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_VendorPartNo) AndAlso Not Value.Equals(m_VendorPartNo)) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property

    Public Property [Vendor_Name_TX]() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Vendor name and VendorPartNo are stored independently. Clearing one does not clear
            ' the other.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not Value.Equals(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read-only view of the AcceptChanges baseline. BeginEdit, CancelEdit and the property setters
    ''' never move it.
    ''' </summary>
    Public ReadOnly Property [OriginalScale_Batch_Dtl_ID]() As Nullable(Of Decimal)
        Get
            Return m_OrgScale_Batch_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property [OriginalScale_Batch_ID]() As Nullable(Of Decimal)
        Get
            Return m_OrgScale_Batch_ID
        End Get
    End Property

    Public ReadOnly Property [OriginalItem_ID]() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property [OriginalCreat_DT]() As Nullable(Of DateTime)
        Get
            ' Comparing Creat_DT with OriginalCreat_DT by Equals ignores Kind in the same way the
            ' setter does. A UTC and a local value with equal ticks compare as equal.
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property [OriginalCreat_BY]() As String
        Get
            ' To test for a change the way the setters do, check String.IsNullOrEmpty on both
            ' sides first. A plain String.Equals treats Nothing and "" as different.
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property [OriginalMod_DT]() As Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property [OriginalMod_BY]() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property [OriginalActiv_YN]() As String
        Get
            ' After LoadDataFromDto with Accept true, this equals the loaded Activ_YN. With Accept
            ' false, it still holds the earlier baseline.
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property [OriginalLog_TX]() As String
        Get
            Return m_OrgLog_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalRef_Batch_Status_CD]() As String
        Get
            ' If LoadDefaults has set "OPEN" and AcceptChanges has not yet run, this returns
            ' Nothing while Ref_Batch_Status_CD returns "OPEN".
            Return m_OrgRef_Batch_Status_CD
        End Get
    End Property

    Public ReadOnly Property [OriginalPLU_TX]() As String
        Get
            Return m_OrgPLU_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalUnit_Of_Measure_TX]() As String
        Get
            Return m_OrgUnit_Of_Measure_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalItem_Action_TX]() As String
        Get
            Return m_OrgItem_Action_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalPrice_NR]() As Nullable(Of Decimal)
        Get
            ' With Price_NR at 2.5 and OriginalPrice_NR at 2.50, Equals reports the two as equal,
            ' while their ToString output differs.
            Return m_OrgPrice_NR
        End Get
    End Property

    Public ReadOnly Property [OriginalDepartment_Number_TX]() As String
        Get
            Return m_OrgDepartment_Number_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalWrapped_Tare_NR]() As Nullable(Of Decimal)
        Get
            ' Zero and Nothing stay distinct here too. A baseline tare of 0 is a value, so a
            ' current Nothing differs from it.
            Return m_OrgWrapped_Tare_NR
        End Get
    End Property

    Public ReadOnly Property [OriginalShelf_Life_TX]() As String
        Get
            Return m_OrgShelf_Life_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalProduct_Life_TX]() As String
        Get
            Return m_OrgProduct_Life_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalLabel_Format_TX]() As String
        Get
            Return m_OrgLabel_Format_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalLabel_Format2_TX]() As String
        Get
            Return m_OrgLabel_Format2_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalUPC_TX]() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalServing_Size_TX]() As String
        Get
            Return m_OrgServing_Size_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalServings_Per_Container_TX]() As String
        Get
            Return m_OrgServings_Per_Container_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalIngredient_ID_TX]() As String
        Get
            Return m_OrgIngredient_ID_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalItem_Name_TX]() As String
        Get
            Return m_OrgItem_Name_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalTransmitToScale_YN]() As String
        Get
            ' Returns the flag text exactly as accepted, so a baseline of "Y" and a current "y"
            ' differ under an ordinal compare.
            Return m_OrgTransmitToScale_YN
        End Get
    End Property

    Public ReadOnly Property [OriginalScale_Unit_Of_Measure_TX]() As String
        Get
            Return m_OrgScale_Unit_Of_Measure_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalReg_Price_NR]() As Nullable(Of Decimal)
        Get
            Return m_OrgReg_Price_NR
        End Get
    End Property

    Public ReadOnly Property [OriginalPrice_Type_TX]() As String
        Get
            Return m_OrgPrice_Type_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalItem_Size_TX]() As String
        Get
            Return m_OrgItem_Size_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalProduct_Group_TX]() As String
        Get
            Return m_OrgProduct_Group_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalForce_Tare_YN]() As String
        Get
            Return m_OrgForce_Tare_YN
        End Get
    End Property

    Public ReadOnly Property [OriginalNutrifact_ID_TX]() As String
        Get
            Return m_OrgNutrifact_ID_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalScale_Batch_DT]() As Nullable(Of DateTime)
        Get
            ' Carries the DateTimeKind that the current value had when AcceptChanges last ran.
            Return m_OrgScale_Batch_DT
        End Get
    End Property

    Public ReadOnly Property [OriginalStore_ID]() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property [OriginalDesc_Font_Size_NR]() As Nullable(Of Decimal)
        Get
            Return m_OrgDesc_Font_Size_NR
        End Get
    End Property

    Public ReadOnly Property [OriginalIngredient_Font_Size_NR]() As Nullable(Of Decimal)
        Get
            Return m_OrgIngredient_Font_Size_NR
        End Get
    End Property

    Public ReadOnly Property [OriginalIngredients_TX]() As String
        Get
            Return m_OrgIngredients_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalStore_Ingredients_TX]() As String
        Get
            Return m_OrgStore_Ingredients_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalStore_Item_Name_TX]() As String
        Get
            Return m_OrgStore_Item_Name_TX
        End Get
    End Property

    Public ReadOnly Property [OriginalForce_Product_Life_YN]() As String
        Get
            Return m_OrgForce_Product_Life_YN
        End Get
    End Property

    Public ReadOnly Property [OriginalForce_Shelf_Life_YN]() As String
        Get
            Return m_OrgForce_Shelf_Life_YN
        End Get
    End Property

    Public ReadOnly Property [OriginalUnwrapped_Tare_NR]() As Nullable(Of Decimal)
        Get
            Return m_OrgUnwrapped_Tare_NR
        End Get
    End Property

    Public ReadOnly Property [OriginalSuccessfully_Transmitted_YN]() As String
        Get
            Return m_OrgSuccessfully_Transmitted_YN
        End Get
    End Property

    Public ReadOnly Property [OriginaldeleteFromScale_YN]() As String
        Get
            Return m_OrgdeleteFromScale_YN
        End Get
    End Property

    Public ReadOnly Property [OriginalDont_Send_Nutrifacts_YN]() As String
        Get
            Return m_OrgDont_Send_Nutrifacts_YN
        End Get
    End Property

    Public ReadOnly Property [OriginalVendorPartNo]() As String
        Get
            ' Returns the part number text from the last AcceptChanges exactly as stored,
            ' including any surrounding spaces.
            Return m_OrgVendorPartNo
        End Get
    End Property

    Public ReadOnly Property [OriginalVendor_Name_TX]() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Boxes the nullable key. With no key set, the result is Nothing rather than a boxed empty
    ''' value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The boxed type is Decimal, so a caller that unboxes with DirectCast must use
            ' Decimal. DirectCast to Integer throws InvalidCastException.
            Return [Scale_Batch_Dtl_ID]
        End Get
    End Property

    Public Sub LoadDataFromDto(ByVal dto As dtoV_ScaleBatchDtl)
        ' Loads and then accepts, so a row filled from a dto starts with its Original* values
        ' equal to the loaded values.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Copies every field from the dto through the property setters, so only values that differ
    ''' under the setter rules are stored and notified. With Accept true, the loaded values become
    ''' the Original* baseline. With Accept false, the earlier baseline stays and the loaded values
    ''' read as changes against it.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_ScaleBatchDtl, ByVal Accept As Boolean)
        ' A Nothing dto throws at dto.DtoGUID. By then StartDataLoad has already run and m_Dto has
        ' already been set to Nothing, and EndDataLoad is not reached.
        StartDataLoad()
        m_Dto = dto
        ' Copied through the DtoGUID property, which stores it with no change check and raises no
        ' notification.
        Me.DtoGUID = dto.DtoGUID
        ' Set directly on the base property rather than through a setter in this class, and before
        ' any data field is loaded.
        IsDeleted = dto.IsDeleted
        ' The setter rules apply here. A dto string that is Nothing or "" leaves a field that
        ' holds the other empty form as it is. A dto decimal that is numerically equal to the
        ' field keeps the field's current scale. A dto nullable that is Nothing clears a field
        ' that has a value.
        Me.Scale_Batch_Dtl_ID = dto.Scale_Batch_Dtl_ID
        ' The key was loaded just before this line. Any handler that ran on its notification saw
        ' this field and every later one still holding the values from before the load.
        Me.Scale_Batch_ID = dto.Scale_Batch_ID
        Me.Item_ID = dto.Item_ID
        ' Creat_DT and Creat_BY are taken from the dto like any other field. Nothing here keeps
        ' the earlier creation values once the dto differs.
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Log_TX = dto.Log_TX
        Me.Ref_Batch_Status_CD = dto.Ref_Batch_Status_CD
        Me.PLU_TX = dto.PLU_TX
        Me.Unit_Of_Measure_TX = dto.Unit_Of_Measure_TX
        Me.Item_Action_TX = dto.Item_Action_TX
        ' Example: with the field at 2.5 and the dto at 2.50, the setter sees equal numbers. The
        ' field keeps 2.5, and a later GetDto sends 2.5 back.
        Me.Price_NR = dto.Price_NR
        Me.Department_Number_TX = dto.Department_Number_TX
        Me.Wrapped_Tare_NR = dto.Wrapped_Tare_NR
        Me.Shelf_Life_TX = dto.Shelf_Life_TX
        Me.Product_Life_TX = dto.Product_Life_TX
        Me.Label_Format_TX = dto.Label_Format_TX
        Me.Label_Format2_TX = dto.Label_Format2_TX
        ' A dto UPC of "012" replacing a stored "12" is a change and notifies, because leading
        ' zeros are not normalised.
        Me.UPC_TX = dto.UPC_TX
        Me.Serving_Size_TX = dto.Serving_Size_TX
        Me.Servings_Per_Container_TX = dto.Servings_Per_Container_TX
        Me.Ingredient_ID_TX = dto.Ingredient_ID_TX
        Me.Item_Name_TX = dto.Item_Name_TX
        Me.TransmitToScale_YN = dto.TransmitToScale_YN
        Me.Scale_Unit_Of_Measure_TX = dto.Scale_Unit_Of_Measure_TX
        Me.Reg_Price_NR = dto.Reg_Price_NR
        Me.Price_Type_TX = dto.Price_Type_TX
        Me.Item_Size_TX = dto.Item_Size_TX
        Me.Product_Group_TX = dto.Product_Group_TX
        Me.Force_Tare_YN = dto.Force_Tare_YN
        Me.Nutrifact_ID_TX = dto.Nutrifact_ID_TX
        ' A dto date with the same ticks but a different Kind leaves the field's Kind in place, so
        ' the loaded row may not carry the dto's Kind.
        Me.Scale_Batch_DT = dto.Scale_Batch_DT
        Me.Store_ID = dto.Store_ID
        Me.Desc_Font_Size_NR = dto.Desc_Font_Size_NR
        Me.Ingredient_Font_Size_NR = dto.Ingredient_Font_Size_NR
        Me.Ingredients_TX = dto.Ingredients_TX
        Me.Store_Ingredients_TX = dto.Store_Ingredients_TX
        Me.Store_Item_Name_TX = dto.Store_Item_Name_TX
        Me.Force_Product_Life_YN = dto.Force_Product_Life_YN
        Me.Force_Shelf_Life_YN = dto.Force_Shelf_Life_YN
        Me.Unwrapped_Tare_NR = dto.Unwrapped_Tare_NR
        Me.Successfully_Transmitted_YN = dto.Successfully_Transmitted_YN
        Me.deleteFromScale_YN = dto.deleteFromScale_YN
        Me.Dont_Send_Nutrifacts_YN = dto.Dont_Send_Nutrifacts_YN
        Me.VendorPartNo = dto.VendorPartNo
        Me.Vendor_Name_TX = dto.Vendor_Name_TX

        ' Pairs with the StartDataLoad at the top, so every setter call in this method falls
        ' between the two calls.
        EndDataLoad()
        ' The baseline is taken only after EndDataLoad, so the Original* values match the finished
        ' load and not a partly loaded state.
        If Accept Then
            ' This is the override in this class. Every Original* field is set to the loaded value
            ' before the base AcceptChanges runs.
            AcceptChanges()
        End If
        ' Runs last, after any AcceptChanges, and runs whether or not Accept is set.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and replaces m_Dto. A dto returned by an earlier call is not
    ''' updated by this one.
    ''' </summary>
    Public Function GetDto() As dtoV_ScaleBatchDtl
        m_Dto = New dtoV_ScaleBatchDtl
        ' LoadDataFromDto copies DtoGUID back, so a round trip through GetDto and LoadDataFromDto
        ' keeps the same DtoGUID.
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence over HasChanges. An inserted row goes out with only
        ' IsInserted set, whatever has changed since. IsDeleted is copied separately above, so a
        ' dto can carry IsDeleted together with either flag.
        If IsInserted Then
            ' Neither flag is ever set to False here. A row that is neither inserted nor changed
            ' leaves both at whatever value a new dto starts with.
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the getters. A nullable with no value goes out as Nothing, and
        ' strings go out exactly as stored, with "" and Nothing kept distinct.
        m_Dto.Scale_Batch_Dtl_ID = Me.Scale_Batch_Dtl_ID
        m_Dto.Scale_Batch_ID = Me.Scale_Batch_ID
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        ' Mod_DT and Mod_BY go out as last stored. GetDto does not stamp a new time or user.
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Log_TX = Me.Log_TX
        m_Dto.Ref_Batch_Status_CD = Me.Ref_Batch_Status_CD
        m_Dto.PLU_TX = Me.PLU_TX
        m_Dto.Unit_Of_Measure_TX = Me.Unit_Of_Measure_TX
        m_Dto.Item_Action_TX = Me.Item_Action_TX
        ' The getter returns the stored decimal, so a price loaded as 2.50 goes out as 2.50 with
        ' its scale.
        m_Dto.Price_NR = Me.Price_NR
        m_Dto.Department_Number_TX = Me.Department_Number_TX
        m_Dto.Wrapped_Tare_NR = Me.Wrapped_Tare_NR
        m_Dto.Shelf_Life_TX = Me.Shelf_Life_TX
        m_Dto.Product_Life_TX = Me.Product_Life_TX
        m_Dto.Label_Format_TX = Me.Label_Format_TX
        m_Dto.Label_Format2_TX = Me.Label_Format2_TX
        m_Dto.UPC_TX = Me.UPC_TX
        m_Dto.Serving_Size_TX = Me.Serving_Size_TX
        m_Dto.Servings_Per_Container_TX = Me.Servings_Per_Container_TX
        m_Dto.Ingredient_ID_TX = Me.Ingredient_ID_TX
        m_Dto.Item_Name_TX = Me.Item_Name_TX
        m_Dto.TransmitToScale_YN = Me.TransmitToScale_YN
        m_Dto.Scale_Unit_Of_Measure_TX = Me.Scale_Unit_Of_Measure_TX
        m_Dto.Reg_Price_NR = Me.Reg_Price_NR
        m_Dto.Price_Type_TX = Me.Price_Type_TX
        m_Dto.Item_Size_TX = Me.Item_Size_TX
        m_Dto.Product_Group_TX = Me.Product_Group_TX
        m_Dto.Force_Tare_YN = Me.Force_Tare_YN
        m_Dto.Nutrifact_ID_TX = Me.Nutrifact_ID_TX
        ' Dates go out with the Kind they were stored with, which may differ from the Kind of a
        ' dto loaded earlier.
        m_Dto.Scale_Batch_DT = Me.Scale_Batch_DT
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Desc_Font_Size_NR = Me.Desc_Font_Size_NR
        m_Dto.Ingredient_Font_Size_NR = Me.Ingredient_Font_Size_NR
        m_Dto.Ingredients_TX = Me.Ingredients_TX
        m_Dto.Store_Ingredients_TX = Me.Store_Ingredients_TX
        m_Dto.Store_Item_Name_TX = Me.Store_Item_Name_TX
        m_Dto.Force_Product_Life_YN = Me.Force_Product_Life_YN
        m_Dto.Force_Shelf_Life_YN = Me.Force_Shelf_Life_YN
        m_Dto.Unwrapped_Tare_NR = Me.Unwrapped_Tare_NR
        m_Dto.Successfully_Transmitted_YN = Me.Successfully_Transmitted_YN
        m_Dto.deleteFromScale_YN = Me.deleteFromScale_YN
        m_Dto.Dont_Send_Nutrifacts_YN = Me.Dont_Send_Nutrifacts_YN
        m_Dto.VendorPartNo = Me.VendorPartNo
        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX

        ' Called after every field of the new dto is filled.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the data fields into a new instance through its setters. The clone gets a new DtoGUID
    ''' but the same Scale_Batch_Dtl_ID, so it shares the key and PkId with this object. Selected,
    ''' AllowNutrifactsTransmit, ParentList, IsDeleted and the Original* values are not taken from
    ''' this object. Selected and AllowNutrifactsTransmit get the constructor defaults, False and
    ''' True.
    ''' </summary>
    Public Function GetClone() As V_ScaleBatchDtl
        ' A source string that is Nothing or "" does not replace whatever the new instance already
        ' holds after construction, because its setters treat both forms as empty.
        Return New V_ScaleBatchDtl With { _
            .DtoGUID = Guid.NewGuid, _
            .Scale_Batch_Dtl_ID = Me.Scale_Batch_Dtl_ID, _
            .Scale_Batch_ID = Me.Scale_Batch_ID, _
            .Item_ID = Me.Item_ID, _
            .Creat_DT = Me.Creat_DT, _
            .Creat_BY = Me.Creat_BY, _
            .Mod_DT = Me.Mod_DT, _
            .Mod_BY = Me.Mod_BY, _
            .Activ_YN = Me.Activ_YN, _
            .Log_TX = Me.Log_TX, _
            .Ref_Batch_Status_CD = Me.Ref_Batch_Status_CD, _
            .PLU_TX = Me.PLU_TX, _
            .Unit_Of_Measure_TX = Me.Unit_Of_Measure_TX, _
            .Item_Action_TX = Me.Item_Action_TX, _
            .Price_NR = Me.Price_NR, _
            .Department_Number_TX = Me.Department_Number_TX, _
            .Wrapped_Tare_NR = Me.Wrapped_Tare_NR, _
            .Shelf_Life_TX = Me.Shelf_Life_TX, _
            .Product_Life_TX = Me.Product_Life_TX, _
            .Label_Format_TX = Me.Label_Format_TX, _
            .Label_Format2_TX = Me.Label_Format2_TX, _
            .UPC_TX = Me.UPC_TX, _
            .Serving_Size_TX = Me.Serving_Size_TX, _
            .Servings_Per_Container_TX = Me.Servings_Per_Container_TX, _
            .Ingredient_ID_TX = Me.Ingredient_ID_TX, _
            .Item_Name_TX = Me.Item_Name_TX, _
            .TransmitToScale_YN = Me.TransmitToScale_YN, _
            .Scale_Unit_Of_Measure_TX = Me.Scale_Unit_Of_Measure_TX, _
            .Reg_Price_NR = Me.Reg_Price_NR, _
            .Price_Type_TX = Me.Price_Type_TX, _
            .Item_Size_TX = Me.Item_Size_TX, _
            .Product_Group_TX = Me.Product_Group_TX, _
            .Force_Tare_YN = Me.Force_Tare_YN, _
            .Nutrifact_ID_TX = Me.Nutrifact_ID_TX, _
            .Scale_Batch_DT = Me.Scale_Batch_DT, _
            .Store_ID = Me.Store_ID, _
            .Desc_Font_Size_NR = Me.Desc_Font_Size_NR, _
            .Ingredient_Font_Size_NR = Me.Ingredient_Font_Size_NR, _
            .Ingredients_TX = Me.Ingredients_TX, _
            .Store_Ingredients_TX = Me.Store_Ingredients_TX, _
            .Store_Item_Name_TX = Me.Store_Item_Name_TX, _
            .Force_Product_Life_YN = Me.Force_Product_Life_YN, _
            .Force_Shelf_Life_YN = Me.Force_Shelf_Life_YN, _
            .Unwrapped_Tare_NR = Me.Unwrapped_Tare_NR, _
            .Successfully_Transmitted_YN = Me.Successfully_Transmitted_YN, _
            .deleteFromScale_YN = Me.deleteFromScale_YN, _
            .Dont_Send_Nutrifacts_YN = Me.Dont_Send_Nutrifacts_YN, _
            .VendorPartNo = Me.VendorPartNo, _
            .Vendor_Name_TX = Me.Vendor_Name_TX _
        }
    End Function

End Class
