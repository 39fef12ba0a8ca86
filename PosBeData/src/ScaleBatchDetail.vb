Imports GalriVik
Imports PosCommon

''' <summary>
''' Each column is held three times: the current value (m_X), which changes through the properties;
''' a snapshot (m_OldX), which BeginEdit takes and CancelEdit restores; and a baseline (m_OrgX),
''' which AcceptChanges sets and the Original* properties expose. A new column has to be added to
''' all three field groups, to both constructors, to AcceptChanges, BeginEdit and CancelEdit, and to
''' LoadDataFromDto, GetDto and GetClone.
''' </summary>
Public Class ScaleBatchDetail
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Holds selection state only. It is outside the edit snapshot, the baseline, the dto and the
    ''' clone, so CancelEdit does not restore it and GetDto does not send it.
    ''' </summary>
    Private m_selected As Boolean = False

    ''' <summary>
    ''' The values are assigned through the property setters, so change notifications are raised for
    ''' both.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' The setter compares against the current field, so on an object whose Activ_YN already
        ' holds "Y" this assignment takes the equality branch and leaves the field and listeners
        ' untouched. On a field that is still Nothing it takes the first branch.
        Me.Activ_YN = "Y"
        ' This runs after Activ_YN, so listeners see the Activ_YN notification first. Like
        ' Activ_YN, a field that already holds "OPEN" is left alone, and any other text, including
        ' "open" in lower case, is replaced by "OPEN".
        Me.Ref_Batch_Status_CD = "OPEN"
    End Sub

    ''' <summary>
    ''' Unlike the data columns, setting this raises no property-changed notification.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            ' The field starts False through its initializer, so a new object reads False here
            ' until a caller sets it.
            Return m_selected
        End Get
        Set(ByVal Value As Boolean)
            ' There is no equality test, so assigning the value already held just writes it again.
            ' No other member of this class reads m_selected, so the value has no effect on
            ' editing, dtos or cloning.
            m_selected = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the constructor that takes column values, this one runs LoadNew.
    ''' </summary>
    Public Sub New()
        ' None of the column fields has an initializer, so all of them are Nothing while this
        ' runs. Any column setter that LoadNew reaches therefore takes the value-over-Nothing
        ' branch, stores the value and notifies.
        LoadNew()

    End Sub

    ''' <summary>
    ''' Fills the current fields directly and bypasses the setters. No notifications are raised, and
    ''' "" and Nothing are stored exactly as passed. The m_Old and m_Org fields are left unset, so
    ''' every Original* property returns Nothing until AcceptChanges runs. LoadNew is not called,
    ''' and DtoGUID and ParentList keep their defaults.
    ''' </summary>
    Public Sub New(ByVal nScale_Batch_Dtl_ID As System.Nullable(Of Decimal), ByVal nScale_Batch_ID As System.Nullable(Of Decimal), _
ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nCreat_DT As System.Nullable(Of Date), _
ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of Date), _
ByVal nMod_BY As String, ByVal nActiv_YN As String, _
ByVal nLog_TX As String, ByVal nRef_Batch_Status_CD As String, _
ByVal nPLU_TX As String, ByVal nUnit_Of_Measure_TX As String, _
ByVal nItem_Action_TX As String, ByVal nPrice_NR As System.Nullable(Of Decimal), _
ByVal nDepartment_Number_TX As String, ByVal nWrapped_Tare_NR As System.Nullable(Of Decimal), _
ByVal nUnwrapped_Tare_NR As System.Nullable(Of Decimal), ByVal nShelf_Life_TX As String, _
ByVal nProduct_Life_TX As String, ByVal nLabel_Format_TX As String, _
ByVal nUPC_TX As String, ByVal nServing_Size_TX As String, _
ByVal nServings_Per_Container_TX As String, ByVal nIngredient_ID_TX As String, _
ByVal nIngredients_TX As String, ByVal nLabel_Format2_TX As String, _
ByVal nItem_Name_TX As String, ByVal nScale_Unit_Of_Measure_TX As String, _
ByVal nRegular_Price_NR As System.Nullable(Of Decimal), ByVal nPrice_Type_TX As String, _
ByVal nItem_Size_TX As String, ByVal nProduct_Group_TX As String, _
ByVal nForce_Tare_YN As String, ByVal nNutrifact_ID_TX As String, _
ByVal nDesc_Font_Size_NR As System.Nullable(Of Decimal), ByVal nIngredient_Font_Size_NR As System.Nullable(Of Decimal), _
ByVal nForce_Shelf_Life_YN As String, ByVal nForce_Product_Life_YN As String, _
ByVal nStore_Item_Name_TX As String, ByVal nStore_Ingredients_TX As String, _
ByVal nSuccessfully_Transmitted_YN As String)
        ' Assignments follow the same column order used in AcceptChanges, BeginEdit, CancelEdit,
        ' LoadDataFromDto, GetDto and GetClone, so a column missing from one block shows up when
        ' the blocks are compared. m_Editing is not touched, so the first BeginEdit after this
        ' constructor takes the snapshot.
        m_Scale_Batch_Dtl_ID = nScale_Batch_Dtl_ID
        m_Scale_Batch_ID = nScale_Batch_ID
        m_Item_ID = nItem_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Log_TX = nLog_TX
        m_Ref_Batch_Status_CD = nRef_Batch_Status_CD
        m_PLU_TX = nPLU_TX
        m_Unit_Of_Measure_TX = nUnit_Of_Measure_TX
        m_Item_Action_TX = nItem_Action_TX
        m_Price_NR = nPrice_NR
        m_Department_Number_TX = nDepartment_Number_TX
        m_Wrapped_Tare_NR = nWrapped_Tare_NR
        m_Unwrapped_Tare_NR = nUnwrapped_Tare_NR
        m_Shelf_Life_TX = nShelf_Life_TX
        m_Product_Life_TX = nProduct_Life_TX
        m_Label_Format_TX = nLabel_Format_TX
        m_UPC_TX = nUPC_TX
        m_Serving_Size_TX = nServing_Size_TX
        m_Servings_Per_Container_TX = nServings_Per_Container_TX
        m_Ingredient_ID_TX = nIngredient_ID_TX
        m_Ingredients_TX = nIngredients_TX
        m_Label_Format2_TX = nLabel_Format2_TX
        m_Item_Name_TX = nItem_Name_TX
        m_Scale_Unit_Of_Measure_TX = nScale_Unit_Of_Measure_TX
        m_Regular_Price_NR = nRegular_Price_NR
        m_Price_Type_TX = nPrice_Type_TX
        m_Item_Size_TX = nItem_Size_TX
        m_Product_Group_TX = nProduct_Group_TX
        m_Force_Tare_YN = nForce_Tare_YN
        m_Nutrifact_ID_TX = nNutrifact_ID_TX
        m_Desc_Font_Size_NR = nDesc_Font_Size_NR
        m_Ingredient_Font_Size_NR = nIngredient_Font_Size_NR
        m_Force_Shelf_Life_YN = nForce_Shelf_Life_YN
        m_Force_Product_Life_YN = nForce_Product_Life_YN
        m_Store_Item_Name_TX = nStore_Item_Name_TX
        m_Store_Ingredients_TX = nStore_Ingredients_TX
        ' Nothing after the last assignment changes IsInserted, HasChanges or IsDeleted, so those
        ' keep whatever the base class starts with. A caller that wants Original* to match these
        ' values has to call AcceptChanges itself.
        m_Successfully_Transmitted_YN = nSuccessfully_Transmitted_YN
    End Sub

    ''' <summary>
    ''' Friend, so code in this assembly can set it without going through the property. CancelEdit
    ''' uses it to drop a new object from its list.
    ''' </summary>
    Friend m_ParentList As ScaleBatchDetailCollection

    ''' <summary>
    ''' Setting this only stores the reference. The object is not added to the collection and the
    ''' collection is not told. In this class only CancelEdit acts on the reference.
    ''' </summary>
    Public Property ParentList() As ScaleBatchDetailCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal Value As ScaleBatchDetailCollection)
            ' Assigning Nothing detaches the object from CancelEdit's removal step. A later
            ' CancelEdit on a new object then leaves it in any collection that still holds it.
            Me.m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' The current values become the baseline read by the Original* properties. Fields are copied
    ''' directly, so no notification is raised. The base AcceptChanges runs only after the baseline
    ''' is in place.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Nullable values are structures and strings cannot be changed in place, so each copy here
        ' is independent of later edits. Example: Price_NR 2.5, AcceptChanges, then Price_NR set
        ' to 3.0: m_Price_NR is 3.0 and OriginalPrice_NR is still 2.5.
        m_OrgScale_Batch_Dtl_ID = m_Scale_Batch_Dtl_ID
        m_OrgScale_Batch_ID = m_Scale_Batch_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgLog_TX = m_Log_TX
        m_OrgRef_Batch_Status_CD = m_Ref_Batch_Status_CD
        m_OrgPLU_TX = m_PLU_TX
        m_OrgUnit_Of_Measure_TX = m_Unit_Of_Measure_TX
        m_OrgItem_Action_TX = m_Item_Action_TX
        m_OrgPrice_NR = m_Price_NR
        m_OrgDepartment_Number_TX = m_Department_Number_TX
        m_OrgWrapped_Tare_NR = m_Wrapped_Tare_NR
        m_OrgUnwrapped_Tare_NR = m_Unwrapped_Tare_NR
        m_OrgShelf_Life_TX = m_Shelf_Life_TX
        m_OrgProduct_Life_TX = m_Product_Life_TX
        m_OrgLabel_Format_TX = m_Label_Format_TX
        m_OrgUPC_TX = m_UPC_TX
        m_OrgServing_Size_TX = m_Serving_Size_TX
        m_OrgServings_Per_Container_TX = m_Servings_Per_Container_TX
        m_OrgIngredient_ID_TX = m_Ingredient_ID_TX
        m_OrgIngredients_TX = m_Ingredients_TX
        m_OrgLabel_Format2_TX = m_Label_Format2_TX
        m_OrgItem_Name_TX = m_Item_Name_TX
        m_OrgScale_Unit_Of_Measure_TX = m_Scale_Unit_Of_Measure_TX
        m_OrgRegular_Price_NR = m_Regular_Price_NR
        m_OrgPrice_Type_TX = m_Price_Type_TX
        m_OrgItem_Size_TX = m_Item_Size_TX
        m_OrgProduct_Group_TX = m_Product_Group_TX
        m_OrgForce_Tare_YN = m_Force_Tare_YN
        m_OrgNutrifact_ID_TX = m_Nutrifact_ID_TX
        m_OrgDesc_Font_Size_NR = m_Desc_Font_Size_NR
        m_OrgIngredient_Font_Size_NR = m_Ingredient_Font_Size_NR
        m_OrgForce_Shelf_Life_YN = m_Force_Shelf_Life_YN
        m_OrgForce_Product_Life_YN = m_Force_Product_Life_YN
        m_OrgStore_Item_Name_TX = m_Store_Item_Name_TX
        m_OrgStore_Ingredients_TX = m_Store_Ingredients_TX
        m_OrgSuccessfully_Transmitted_YN = m_Successfully_Transmitted_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only on the first call. Calls made while an edit is already open keep
    ''' it, so CancelEdit returns to the state before the first BeginEdit. DtoGUID, Selected and
    ''' ParentList are not part of the snapshot.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Worked case: Price_NR 2.5, BeginEdit, set 3.0, BeginEdit again, set 4.0, CancelEdit. The
        ' second call skips this block, so the snapshot still holds 2.5 and CancelEdit restores
        ' 2.5, not 3.0.
        If (Me.m_Editing = False) Then
            ' These snapshot fields are separate from the m_Org baseline. AcceptChanges in this
            ' class writes only the m_Org fields, so an AcceptChanges during an open edit does not
            ' move the point CancelEdit returns to.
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
            m_OldPrice_NR = m_Price_NR
            m_OldDepartment_Number_TX = m_Department_Number_TX
            m_OldWrapped_Tare_NR = m_Wrapped_Tare_NR
            m_OldUnwrapped_Tare_NR = m_Unwrapped_Tare_NR
            m_OldShelf_Life_TX = m_Shelf_Life_TX
            m_OldProduct_Life_TX = m_Product_Life_TX
            m_OldLabel_Format_TX = m_Label_Format_TX
            m_OldUPC_TX = m_UPC_TX
            m_OldServing_Size_TX = m_Serving_Size_TX
            m_OldServings_Per_Container_TX = m_Servings_Per_Container_TX
            m_OldIngredient_ID_TX = m_Ingredient_ID_TX
            m_OldIngredients_TX = m_Ingredients_TX
            m_OldLabel_Format2_TX = m_Label_Format2_TX
            m_OldItem_Name_TX = m_Item_Name_TX
            m_OldScale_Unit_Of_Measure_TX = m_Scale_Unit_Of_Measure_TX
            m_OldRegular_Price_NR = m_Regular_Price_NR
            m_OldPrice_Type_TX = m_Price_Type_TX
            m_OldItem_Size_TX = m_Item_Size_TX
            m_OldProduct_Group_TX = m_Product_Group_TX
            m_OldForce_Tare_YN = m_Force_Tare_YN
            m_OldNutrifact_ID_TX = m_Nutrifact_ID_TX
            m_OldDesc_Font_Size_NR = m_Desc_Font_Size_NR
            m_OldIngredient_Font_Size_NR = m_Ingredient_Font_Size_NR
            m_OldForce_Shelf_Life_YN = m_Force_Shelf_Life_YN
            m_OldForce_Product_Life_YN = m_Force_Product_Life_YN
            m_OldStore_Item_Name_TX = m_Store_Item_Name_TX
            m_OldStore_Ingredients_TX = m_Store_Ingredients_TX
            m_OldSuccessfully_Transmitted_YN = m_Successfully_Transmitted_YN
        End If
        ' The flag is set on every call, including the calls that skip the snapshot. Within this
        ' class only CancelEdit sets it back to False.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Values are restored straight into the fields, so no NotifyPropertyChanged is raised for
    ''' them. Bound views are not told about the restored values. Without an open edit the restore
    ''' is skipped, because the m_Old fields would not hold a snapshot of this edit.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If (m_Editing = True) Then
            ' The key is restored with the other columns, so a Scale_Batch_Dtl_ID assigned during
            ' the edit is dropped, and PkId reports the snapshot key again.
            m_Scale_Batch_Dtl_ID = m_OldScale_Batch_Dtl_ID
            m_Scale_Batch_ID = m_OldScale_Batch_ID
            m_Item_ID = m_OldItem_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Log_TX = m_OldLog_TX
            m_Ref_Batch_Status_CD = m_OldRef_Batch_Status_CD
            m_PLU_TX = m_OldPLU_TX
            m_Unit_Of_Measure_TX = m_OldUnit_Of_Measure_TX
            m_Item_Action_TX = m_OldItem_Action_TX
            ' Worked case: Price_NR 2.5, BeginEdit, set 3.0 (the setter notifies), CancelEdit. The
            ' field holds 2.5 again, but the last Price_NR notification listeners received was for
            ' 3.0.
            m_Price_NR = m_OldPrice_NR
            m_Department_Number_TX = m_OldDepartment_Number_TX
            m_Wrapped_Tare_NR = m_OldWrapped_Tare_NR
            m_Unwrapped_Tare_NR = m_OldUnwrapped_Tare_NR
            m_Shelf_Life_TX = m_OldShelf_Life_TX
            m_Product_Life_TX = m_OldProduct_Life_TX
            m_Label_Format_TX = m_OldLabel_Format_TX
            m_UPC_TX = m_OldUPC_TX
            m_Serving_Size_TX = m_OldServing_Size_TX
            m_Servings_Per_Container_TX = m_OldServings_Per_Container_TX
            m_Ingredient_ID_TX = m_OldIngredient_ID_TX
            m_Ingredients_TX = m_OldIngredients_TX
            m_Label_Format2_TX = m_OldLabel_Format2_TX
            m_Item_Name_TX = m_OldItem_Name_TX
            m_Scale_Unit_Of_Measure_TX = m_OldScale_Unit_Of_Measure_TX
            m_Regular_Price_NR = m_OldRegular_Price_NR
            m_Price_Type_TX = m_OldPrice_Type_TX
            m_Item_Size_TX = m_OldItem_Size_TX
            m_Product_Group_TX = m_OldProduct_Group_TX
            m_Force_Tare_YN = m_OldForce_Tare_YN
            m_Nutrifact_ID_TX = m_OldNutrifact_ID_TX
            m_Desc_Font_Size_NR = m_OldDesc_Font_Size_NR
            m_Ingredient_Font_Size_NR = m_OldIngredient_Font_Size_NR
            m_Force_Shelf_Life_YN = m_OldForce_Shelf_Life_YN
            m_Force_Product_Life_YN = m_OldForce_Product_Life_YN
            m_Store_Item_Name_TX = m_OldStore_Item_Name_TX
            m_Store_Ingredients_TX = m_OldStore_Ingredients_TX
            ' After this last restore every column matches the snapshot. DtoGUID, Selected, m_Dto
            ' and the m_Org baseline are left as they were during the edit.
            m_Successfully_Transmitted_YN = m_OldSuccessfully_Transmitted_YN
        End If
        ' This runs whether or not an edit was open. A new object that is cancelled is taken out
        ' of its parent list. When ParentList is Nothing, nothing is removed and the object stays
        ' as it is.
        If (m_NewObject = True And Not Me.m_ParentList Is Nothing) Then
            ' Remove is called after the fields are restored and before m_Editing is cleared, so
            ' during the call the object already holds its snapshot values but still has m_Editing
            ' True. A second CancelEdit on the same new object calls Remove again. What happens
            ' then is up to ScaleBatchDetailCollection.Remove.
            Me.m_ParentList.Remove(Me)
        End If
        ' The flag is cleared last so that the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Identifies the dto that belongs to this object. LoadDataFromDto and GetDto copy it in both
    ''' directions, and GetClone gives the clone a new one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the last dto loaded or built. Each call to LoadDataFromDto or GetDto replaces it.
    ''' </summary>
    Private m_Dto As dtoScaleBatchDetail


    ''' <summary>
    ''' Current values. Only the setters, the constructor that takes column values, and CancelEdit
    ''' write them.
    ''' </summary>
    Private m_Scale_Batch_Dtl_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' None of the current-value fields has an initializer, so each Nullable column starts with no
    ''' value and each string column starts as Nothing, not "".
    ''' </summary>
    Private m_Scale_Batch_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Log_TX As String
    Private m_Ref_Batch_Status_CD As String
    Private m_PLU_TX As String
    Private m_Unit_Of_Measure_TX As String
    Private m_Item_Action_TX As String
    Private m_Price_NR As System.Nullable(Of Decimal)
    Private m_Department_Number_TX As String
    Private m_Wrapped_Tare_NR As System.Nullable(Of Decimal)
    Private m_Unwrapped_Tare_NR As System.Nullable(Of Decimal)
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Label_Format_TX As String
    Private m_UPC_TX As String
    Private m_Serving_Size_TX As String
    Private m_Servings_Per_Container_TX As String
    Private m_Ingredient_ID_TX As String
    Private m_Ingredients_TX As String
    Private m_Label_Format2_TX As String
    Private m_Item_Name_TX As String
    Private m_Scale_Unit_Of_Measure_TX As String
    Private m_Regular_Price_NR As System.Nullable(Of Decimal)
    Private m_Price_Type_TX As String
    Private m_Item_Size_TX As String
    Private m_Product_Group_TX As String
    Private m_Force_Tare_YN As String
    Private m_Nutrifact_ID_TX As String
    Private m_Desc_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_Ingredient_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_Force_Shelf_Life_YN As String
    Private m_Force_Product_Life_YN As String
    Private m_Store_Item_Name_TX As String
    Private m_Store_Ingredients_TX As String
    Private m_Successfully_Transmitted_YN As String


    ''' <summary>
    ''' The BeginEdit snapshot. Only CancelEdit reads it.
    ''' </summary>
    Private m_OldScale_Batch_Dtl_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' BeginEdit writes these only when no edit is open, so after a CancelEdit they keep the values
    ''' of the finished edit until the next BeginEdit replaces them. The m_Editing check in
    ''' CancelEdit is what keeps those stale values from being copied back.
    ''' </summary>
    Private m_OldScale_Batch_ID As System.Nullable(Of Decimal)
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldLog_TX As String
    Private m_OldRef_Batch_Status_CD As String
    Private m_OldPLU_TX As String
    Private m_OldUnit_Of_Measure_TX As String
    Private m_OldItem_Action_TX As String
    Private m_OldPrice_NR As System.Nullable(Of Decimal)
    Private m_OldDepartment_Number_TX As String
    Private m_OldWrapped_Tare_NR As System.Nullable(Of Decimal)
    Private m_OldUnwrapped_Tare_NR As System.Nullable(Of Decimal)
    Private m_OldShelf_Life_TX As String
    Private m_OldProduct_Life_TX As String
    Private m_OldLabel_Format_TX As String
    Private m_OldUPC_TX As String
    Private m_OldServing_Size_TX As String
    Private m_OldServings_Per_Container_TX As String
    Private m_OldIngredient_ID_TX As String
    Private m_OldIngredients_TX As String
    Private m_OldLabel_Format2_TX As String
    Private m_OldItem_Name_TX As String
    Private m_OldScale_Unit_Of_Measure_TX As String
    Private m_OldRegular_Price_NR As System.Nullable(Of Decimal)
    Private m_OldPrice_Type_TX As String
    Private m_OldItem_Size_TX As String
    Private m_OldProduct_Group_TX As String
    Private m_OldForce_Tare_YN As String
    Private m_OldNutrifact_ID_TX As String
    Private m_OldDesc_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_OldIngredient_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_OldForce_Shelf_Life_YN As String
    Private m_OldForce_Product_Life_YN As String
    Private m_OldStore_Item_Name_TX As String
    Private m_OldStore_Ingredients_TX As String
    Private m_OldSuccessfully_Transmitted_YN As String


    ''' <summary>
    ''' The AcceptChanges baseline, exposed read-only through the Original* properties.
    ''' </summary>
    Private m_OrgScale_Batch_Dtl_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Only AcceptChanges writes these. The column-value constructor, LoadDataFromDto with Accept
    ''' False, CancelEdit and GetClone all leave them as they were.
    ''' </summary>
    Private m_OrgScale_Batch_ID As System.Nullable(Of Decimal)
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgLog_TX As String
    Private m_OrgRef_Batch_Status_CD As String
    Private m_OrgPLU_TX As String
    Private m_OrgUnit_Of_Measure_TX As String
    Private m_OrgItem_Action_TX As String
    Private m_OrgPrice_NR As System.Nullable(Of Decimal)
    Private m_OrgDepartment_Number_TX As String
    Private m_OrgWrapped_Tare_NR As System.Nullable(Of Decimal)
    Private m_OrgUnwrapped_Tare_NR As System.Nullable(Of Decimal)
    Private m_OrgShelf_Life_TX As String
    Private m_OrgProduct_Life_TX As String
    Private m_OrgLabel_Format_TX As String
    Private m_OrgUPC_TX As String
    Private m_OrgServing_Size_TX As String
    Private m_OrgServings_Per_Container_TX As String
    Private m_OrgIngredient_ID_TX As String
    Private m_OrgIngredients_TX As String
    Private m_OrgLabel_Format2_TX As String
    Private m_OrgItem_Name_TX As String
    Private m_OrgScale_Unit_Of_Measure_TX As String
    Private m_OrgRegular_Price_NR As System.Nullable(Of Decimal)
    Private m_OrgPrice_Type_TX As String
    Private m_OrgItem_Size_TX As String
    Private m_OrgProduct_Group_TX As String
    Private m_OrgForce_Tare_YN As String
    Private m_OrgNutrifact_ID_TX As String
    Private m_OrgDesc_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_OrgIngredient_Font_Size_NR As System.Nullable(Of Decimal)
    Private m_OrgForce_Shelf_Life_YN As String
    Private m_OrgForce_Product_Life_YN As String
    Private m_OrgStore_Item_Name_TX As String
    Private m_OrgStore_Ingredients_TX As String
    Private m_OrgSuccessfully_Transmitted_YN As String


    ''' <summary>
    ''' Sets the value without an equality check or a change notification.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            ' GetDto and LoadDataFromDto use this property to carry the Guid between object and
            ' dto.
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            ' GetClone assigns a freshly generated Guid here and LoadDataFromDto copies the dto's
            ' Guid. An object built by either constructor keeps the Guid's default until one of
            ' those paths or a caller sets it.
            m_DtoGUID = value
        End Set
    End Property


    ''' <summary>
    ''' This is the key that PkId exposes. GetClone copies it, so a clone and its source report the
    ''' same key until one of them is changed.
    ''' </summary>
    Public Property Scale_Batch_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            ' The getter returns Nothing for an unset key and otherwise a Nullable holding the
            ' same Decimal. The caller gets a copy either way, so nothing done to the returned
            ' value reaches the field.
            If (m_Scale_Batch_Dtl_ID.HasValue = False) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Scale_Batch_Dtl_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' The nullable setters notify only on a real change. Nothing over Nothing falls
            ' through all three branches and does nothing. A value over Nothing, or Nothing over a
            ' value, always replaces and notifies. All nullable columns below follow this rule.
            If (Value.HasValue = True And m_Scale_Batch_Dtl_ID.HasValue = False) Then
                m_Scale_Batch_Dtl_ID = Value
                ' The field is written before the notification in every branch, so a handler that
                ' reads Scale_Batch_Dtl_ID or PkId from inside NotifyPropertyChanged already sees
                ' the new value.
                NotifyPropertyChanged("Scale_Batch_Dtl_ID")
            ElseIf (m_Scale_Batch_Dtl_ID.HasValue = True And Value.HasValue = False) Then
                ' Example: stored 7, assigned Nothing. This branch stores Nothing and notifies,
                ' and PkId then returns Nothing.
                m_Scale_Batch_Dtl_ID = Value
                NotifyPropertyChanged("Scale_Batch_Dtl_ID")
            ElseIf (Value.HasValue = True And m_Scale_Batch_Dtl_ID.HasValue = True) Then
                ' Decimal equality ignores scale. Assigning 1.50 over a stored 1.5 compares as
                ' equal, so the stored value keeps the form 1.5 and no notification is raised.
                If (Value.Equals(m_Scale_Batch_Dtl_ID) = False) Then
                    ' Both sides have values in this branch, so the Nullable Equals reduces to
                    ' Decimal equality. Example: stored 7, assigned 8, Equals is False, 8 is
                    ' stored and one notification is raised.
                    m_Scale_Batch_Dtl_ID = Value
                    NotifyPropertyChanged("Scale_Batch_Dtl_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This uses the same Nullable pattern as the key. Nothing in the setter compares the value
    ''' with ParentList or any batch object, so a detail can hold any batch id.
    ''' </summary>
    Public Property Scale_Batch_ID() As System.Nullable(Of Decimal)
        Get
            If (m_Scale_Batch_ID.HasValue = False) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Scale_Batch_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue = True And m_Scale_Batch_ID.HasValue = False) Then
                m_Scale_Batch_ID = Value
                NotifyPropertyChanged("Scale_Batch_ID")
            ElseIf (m_Scale_Batch_ID.HasValue = True And Value.HasValue = False) Then
                m_Scale_Batch_ID = Value
                NotifyPropertyChanged("Scale_Batch_ID")
            ElseIf (Value.HasValue = True And m_Scale_Batch_ID.HasValue = True) Then
                If (Value.Equals(m_Scale_Batch_ID) = False) Then
                    m_Scale_Batch_ID = Value
                    NotifyPropertyChanged("Scale_Batch_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The value is stored as given, with no lookup. GetClone copies it unchanged, so a clone
    ''' refers to the same item.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If (m_Item_ID.HasValue = False) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Item_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If (Value.HasValue = True And m_Item_ID.HasValue = False) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue = True And Value.HasValue = False) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Value.HasValue = True And m_Item_ID.HasValue = True) Then
                If (Value.Equals(m_Item_ID) = False) Then
                    m_Item_ID = Value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If (m_Creat_DT.HasValue = False) Then
                Return Nothing
            Else
                ' Nothing in this class stamps Creat_DT or Mod_DT. They change only when a caller,
                ' the column-value constructor, LoadDataFromDto or GetClone assigns them.
                Return New System.Nullable(Of Date)(CType(m_Creat_DT.Value, Date))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If (Value.HasValue = True And m_Creat_DT.HasValue = False) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue = True And Value.HasValue = False) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue = True And m_Creat_DT.HasValue = True) Then
                ' DateTime equality compares ticks only. A value that differs only in its Kind is
                ' treated as unchanged, and the stored Kind stays.
                If (Value.Equals(m_Creat_DT) = False) Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            ' The field is returned exactly as stored, so callers may see Nothing or "" depending
            ' on how the value arrived. The empty-string rule in the setter keeps whichever form
            ' came first.
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" are treated as the same empty state. Assigning "" over Nothing, or
            ' Nothing over "", changes nothing and raises no notification, so the field keeps
            ' whichever empty form it already had. Every other difference replaces the value and
            ' notifies once. All string columns below follow this rule.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Creat_BY)) Then
                ' String.Equals here is ordinal and case-sensitive, so "y" over "Y" counts as a
                ' change and is stored and notified.
                If (Value.Equals(m_Creat_BY) = False) Then
                    ' Example: stored "A1", assigned "a1". Equals is False, so the field becomes
                    ' "a1" and one notification is raised.
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If (m_Mod_DT.HasValue = False) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(CType(m_Mod_DT.Value, Date))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            ' The Kind rule applies here as well. Any difference in ticks counts, so two values
            ' one tick apart are treated as a change and notify.
            If (Value.HasValue = True And m_Mod_DT.HasValue = False) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue = True And Value.HasValue = False) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue = True And m_Mod_DT.HasValue = True) Then
                If (Value.Equals(m_Mod_DT) = False) Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Example: stored "", assigned Nothing. Both are empty, all three branches are
            ' skipped, and the field stays "". GetDto then sends "" rather than Nothing.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mod_BY)) Then
                If (Value.Equals(m_Mod_BY) = False) Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            ' The value is returned as stored, with no mapping to Boolean, so callers compare the
            ' text themselves, and "y" and "Y" are different results.
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Any text is accepted, and because the comparison is case-sensitive, "y" replaces
            ' "Y". LoadDefaults starts it at "Y".
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN)) Then
                If (Value.Equals(m_Activ_YN) = False) Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    Public Property Log_TX() As String
        Get
            Return m_Log_TX
        End Get
        Set(ByVal Value As String)
            ' Example: stored "abc", assigned "". The second branch stores "" and notifies. A
            ' second "" then finds both sides empty and does nothing.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Log_TX)) Then
                m_Log_TX = Value
                NotifyPropertyChanged("Log_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Log_TX) And String.IsNullOrEmpty(Value)) Then
                m_Log_TX = Value
                NotifyPropertyChanged("Log_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Log_TX)) Then
                If (Value.Equals(m_Log_TX) = False) Then
                    m_Log_TX = Value
                    NotifyPropertyChanged("Log_TX")
                End If
            End If
        End Set
    End Property

    Public Property Ref_Batch_Status_CD() As String
        Get
            ' The code is returned as stored. Comparisons elsewhere against "OPEN" depend on the
            ' exact case and spacing held here.
            Return m_Ref_Batch_Status_CD
        End Get
        Set(ByVal Value As String)
            ' The code is not checked against any list of allowed codes. LoadDefaults starts it at
            ' "OPEN".
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Batch_Status_CD)) Then
                m_Ref_Batch_Status_CD = Value
                NotifyPropertyChanged("Ref_Batch_Status_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Batch_Status_CD) And String.IsNullOrEmpty(Value)) Then
                m_Ref_Batch_Status_CD = Value
                NotifyPropertyChanged("Ref_Batch_Status_CD")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Batch_Status_CD)) Then
                If (Value.Equals(m_Ref_Batch_Status_CD) = False) Then
                    m_Ref_Batch_Status_CD = Value
                    NotifyPropertyChanged("Ref_Batch_Status_CD")
                End If
            End If
        End Set
    End Property

    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal Value As String)
            ' The value is kept as text, so leading zeros survive. "0042" and "42" differ under
            ' Equals, and replacing one with the other stores the new text and notifies.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PLU_TX)) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            ElseIf (Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(Value)) Then
                m_PLU_TX = Value
                NotifyPropertyChanged("PLU_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_PLU_TX)) Then
                If (Value.Equals(m_PLU_TX) = False) Then
                    m_PLU_TX = Value
                    NotifyPropertyChanged("PLU_TX")
                End If
            End If
        End Set
    End Property

    Public Property Unit_Of_Measure_TX() As String
        Get
            Return m_Unit_Of_Measure_TX
        End Get
        Set(ByVal Value As String)
            ' This column is separate from Scale_Unit_Of_Measure_TX. Nothing in this class copies
            ' one into the other or compares them.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Of_Measure_TX)) Then
                m_Unit_Of_Measure_TX = Value
                NotifyPropertyChanged("Unit_Of_Measure_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Unit_Of_Measure_TX) And String.IsNullOrEmpty(Value)) Then
                m_Unit_Of_Measure_TX = Value
                NotifyPropertyChanged("Unit_Of_Measure_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Unit_Of_Measure_TX)) Then
                If (Value.Equals(m_Unit_Of_Measure_TX) = False) Then
                    m_Unit_Of_Measure_TX = Value
                    NotifyPropertyChanged("Unit_Of_Measure_TX")
                End If
            End If
        End Set
    End Property

    Public Property Item_Action_TX() As String
        Get
            Return m_Item_Action_TX
        End Get
        Set(ByVal Value As String)
            ' The value is free text. The setter does not check it against any list of actions.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Action_TX)) Then
                m_Item_Action_TX = Value
                NotifyPropertyChanged("Item_Action_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Item_Action_TX) And String.IsNullOrEmpty(Value)) Then
                m_Item_Action_TX = Value
                NotifyPropertyChanged("Item_Action_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Action_TX)) Then
                If (Value.Equals(m_Item_Action_TX) = False) Then
                    m_Item_Action_TX = Value
                    NotifyPropertyChanged("Item_Action_TX")
                End If
            End If
        End Set
    End Property

    Public Property Price_NR() As System.Nullable(Of Decimal)
        Get
            If (m_Price_NR.HasValue = False) Then
                Return Nothing
            Else
                ' The getter hands back a copy of the stored Decimal with its scale unchanged, so
                ' a price stored as 2.5 reads back as 2.5, never 2.50.
                Return New System.Nullable(Of Decimal)(CType(m_Price_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' There is no range check, so a zero or negative price is stored as given.
            If (Value.HasValue = True And m_Price_NR.HasValue = False) Then
                m_Price_NR = Value
                NotifyPropertyChanged("Price_NR")
            ElseIf (m_Price_NR.HasValue = True And Value.HasValue = False) Then
                m_Price_NR = Value
                NotifyPropertyChanged("Price_NR")
            ElseIf (Value.HasValue = True And m_Price_NR.HasValue = True) Then
                ' The scale rule applies here too. With 2.5 stored, assigning 2.50 is skipped, and
                ' GetDto then sends 2.5.
                If (Value.Equals(m_Price_NR) = False) Then
                    m_Price_NR = Value
                    NotifyPropertyChanged("Price_NR")
                End If
            End If
        End Set
    End Property

    Public Property Department_Number_TX() As String
        Get
            Return m_Department_Number_TX
        End Get
        Set(ByVal Value As String)
            ' No trimming is done, so " 5" and "5" are different values, and assigning one over
            ' the other notifies.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Department_Number_TX)) Then
                m_Department_Number_TX = Value
                NotifyPropertyChanged("Department_Number_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Department_Number_TX) And String.IsNullOrEmpty(Value)) Then
                m_Department_Number_TX = Value
                NotifyPropertyChanged("Department_Number_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Department_Number_TX)) Then
                If (Value.Equals(m_Department_Number_TX) = False) Then
                    m_Department_Number_TX = Value
                    NotifyPropertyChanged("Department_Number_TX")
                End If
            End If
        End Set
    End Property

    Public Property Wrapped_Tare_NR() As System.Nullable(Of Decimal)
        Get
            If (m_Wrapped_Tare_NR.HasValue = False) Then
                Return Nothing
            Else
                ' The value is returned with the scale it was first stored with, by the same rule
                ' the price setter describes.
                Return New System.Nullable(Of Decimal)(CType(m_Wrapped_Tare_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' There is no range check, so a zero or negative tare is stored as given.
            If (Value.HasValue = True And m_Wrapped_Tare_NR.HasValue = False) Then
                m_Wrapped_Tare_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_NR")
            ElseIf (m_Wrapped_Tare_NR.HasValue = True And Value.HasValue = False) Then
                m_Wrapped_Tare_NR = Value
                NotifyPropertyChanged("Wrapped_Tare_NR")
            ElseIf (Value.HasValue = True And m_Wrapped_Tare_NR.HasValue = True) Then
                If (Value.Equals(m_Wrapped_Tare_NR) = False) Then
                    m_Wrapped_Tare_NR = Value
                    NotifyPropertyChanged("Wrapped_Tare_NR")
                End If
            End If
        End Set
    End Property

    Public Property Unwrapped_Tare_NR() As System.Nullable(Of Decimal)
        Get
            If (m_Unwrapped_Tare_NR.HasValue = False) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Unwrapped_Tare_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' This setter never reads Wrapped_Tare_NR and that setter never reads this one, so the
            ' two tares can be set in any order and hold any relation to each other.
            If (Value.HasValue = True And m_Unwrapped_Tare_NR.HasValue = False) Then
                m_Unwrapped_Tare_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_NR")
            ElseIf (m_Unwrapped_Tare_NR.HasValue = True And Value.HasValue = False) Then
                m_Unwrapped_Tare_NR = Value
                NotifyPropertyChanged("Unwrapped_Tare_NR")
            ElseIf (Value.HasValue = True And m_Unwrapped_Tare_NR.HasValue = True) Then
                If (Value.Equals(m_Unwrapped_Tare_NR) = False) Then
                    m_Unwrapped_Tare_NR = Value
                    NotifyPropertyChanged("Unwrapped_Tare_NR")
                End If
            End If
        End Set
    End Property

    Public Property Shelf_Life_TX() As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(ByVal Value As String)
            ' The value is not parsed as a number, so "7" and "07" are distinct and replacing one
            ' with the other notifies.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Shelf_Life_TX)) Then
                m_Shelf_Life_TX = Value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Shelf_Life_TX) And String.IsNullOrEmpty(Value)) Then
                m_Shelf_Life_TX = Value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Shelf_Life_TX)) Then
                If (Value.Equals(m_Shelf_Life_TX) = False) Then
                    m_Shelf_Life_TX = Value
                    NotifyPropertyChanged("Shelf_Life_TX")
                End If
            End If
        End Set
    End Property

    Public Property Product_Life_TX() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(ByVal Value As String)
            ' This setter does not read Force_Product_Life_YN, and that setter does not read this
            ' column. Each is stored on its own.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Life_TX)) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Product_Life_TX) And String.IsNullOrEmpty(Value)) Then
                m_Product_Life_TX = Value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Product_Life_TX)) Then
                If (Value.Equals(m_Product_Life_TX) = False) Then
                    m_Product_Life_TX = Value
                    NotifyPropertyChanged("Product_Life_TX")
                End If
            End If
        End Set
    End Property

    Public Property Label_Format_TX() As String
        Get
            Return m_Label_Format_TX
        End Get
        Set(ByVal Value As String)
            ' This column and Label_Format2_TX have separate current, snapshot and baseline fields
            ' and are copied independently in every block.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Label_Format_TX)) Then
                m_Label_Format_TX = Value
                NotifyPropertyChanged("Label_Format_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Label_Format_TX) And String.IsNullOrEmpty(Value)) Then
                m_Label_Format_TX = Value
                NotifyPropertyChanged("Label_Format_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Label_Format_TX)) Then
                If (Value.Equals(m_Label_Format_TX) = False) Then
                    m_Label_Format_TX = Value
                    NotifyPropertyChanged("Label_Format_TX")
                End If
            End If
        End Set
    End Property

    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal Value As String)
            ' The text is stored without a length or digit check, so an empty, short or
            ' non-numeric code passes through to GetDto as given.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_UPC_TX)) Then
                If (Value.Equals(m_UPC_TX) = False) Then
                    m_UPC_TX = Value
                    NotifyPropertyChanged("UPC_TX")
                End If
            End If
        End Set
    End Property

    Public Property Serving_Size_TX() As String
        Get
            Return m_Serving_Size_TX
        End Get
        Set(ByVal Value As String)
            ' The value is held as text, so "2" and "2.0" are different and replacing one with the
            ' other notifies.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Serving_Size_TX)) Then
                m_Serving_Size_TX = Value
                NotifyPropertyChanged("Serving_Size_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Serving_Size_TX) And String.IsNullOrEmpty(Value)) Then
                m_Serving_Size_TX = Value
                NotifyPropertyChanged("Serving_Size_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Serving_Size_TX)) Then
                If (Value.Equals(m_Serving_Size_TX) = False) Then
                    m_Serving_Size_TX = Value
                    NotifyPropertyChanged("Serving_Size_TX")
                End If
            End If
        End Set
    End Property

    Public Property Servings_Per_Container_TX() As String
        Get
            Return m_Servings_Per_Container_TX
        End Get
        Set(ByVal Value As String)
            ' This is text, not a count. A value such as "about 4" is stored unchanged.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Servings_Per_Container_TX)) Then
                m_Servings_Per_Container_TX = Value
                NotifyPropertyChanged("Servings_Per_Container_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Servings_Per_Container_TX) And String.IsNullOrEmpty(Value)) Then
                m_Servings_Per_Container_TX = Value
                NotifyPropertyChanged("Servings_Per_Container_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Servings_Per_Container_TX)) Then
                If (Value.Equals(m_Servings_Per_Container_TX) = False) Then
                    m_Servings_Per_Container_TX = Value
                    NotifyPropertyChanged("Servings_Per_Container_TX")
                End If
            End If
        End Set
    End Property

    Public Property Ingredient_ID_TX() As String
        Get
            Return m_Ingredient_ID_TX
        End Get
        Set(ByVal Value As String)
            ' This column is not checked against Ingredients_TX or any other column, so either can
            ' be set without the other.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ingredient_ID_TX)) Then
                m_Ingredient_ID_TX = Value
                NotifyPropertyChanged("Ingredient_ID_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Ingredient_ID_TX) And String.IsNullOrEmpty(Value)) Then
                m_Ingredient_ID_TX = Value
                NotifyPropertyChanged("Ingredient_ID_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ingredient_ID_TX)) Then
                If (Value.Equals(m_Ingredient_ID_TX) = False) Then
                    m_Ingredient_ID_TX = Value
                    NotifyPropertyChanged("Ingredient_ID_TX")
                End If
            End If
        End Set
    End Property

    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            ' When this holds text and Store_Ingredients_TX is empty, nothing in this class fills
            ' one from the other. GetDto sends each exactly as stored.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ingredients_TX)) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(Value)) Then
                m_Ingredients_TX = Value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ingredients_TX)) Then
                If (Value.Equals(m_Ingredients_TX) = False) Then
                    m_Ingredients_TX = Value
                    NotifyPropertyChanged("Ingredients_TX")
                End If
            End If
        End Set
    End Property

    Public Property Label_Format2_TX() As String
        Get
            Return m_Label_Format2_TX
        End Get
        Set(ByVal Value As String)
            ' This is the second label format column. An empty value here does not fall back to
            ' Label_Format_TX.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Label_Format2_TX)) Then
                m_Label_Format2_TX = Value
                NotifyPropertyChanged("Label_Format2_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Label_Format2_TX) And String.IsNullOrEmpty(Value)) Then
                m_Label_Format2_TX = Value
                NotifyPropertyChanged("Label_Format2_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Label_Format2_TX)) Then
                If (Value.Equals(m_Label_Format2_TX) = False) Then
                    m_Label_Format2_TX = Value
                    NotifyPropertyChanged("Label_Format2_TX")
                End If
            End If
        End Set
    End Property

    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal Value As String)
            ' This column is independent of Store_Item_Name_TX. Setting one never changes or
            ' notifies for the other.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Name_TX)) Then
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Item_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Name_TX)) Then
                If (Value.Equals(m_Item_Name_TX) = False) Then
                    m_Item_Name_TX = Value
                    NotifyPropertyChanged("Item_Name_TX")
                End If
            End If
        End Set
    End Property

    Public Property Scale_Unit_Of_Measure_TX() As String
        Get
            Return m_Scale_Unit_Of_Measure_TX
        End Get
        Set(ByVal Value As String)
            ' This column is kept apart from Unit_Of_Measure_TX. The two may hold different text.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Scale_Unit_Of_Measure_TX)) Then
                m_Scale_Unit_Of_Measure_TX = Value
                NotifyPropertyChanged("Scale_Unit_Of_Measure_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Scale_Unit_Of_Measure_TX) And String.IsNullOrEmpty(Value)) Then
                m_Scale_Unit_Of_Measure_TX = Value
                NotifyPropertyChanged("Scale_Unit_Of_Measure_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Scale_Unit_Of_Measure_TX)) Then
                If (Value.Equals(m_Scale_Unit_Of_Measure_TX) = False) Then
                    m_Scale_Unit_Of_Measure_TX = Value
                    NotifyPropertyChanged("Scale_Unit_Of_Measure_TX")
                End If
            End If
        End Set
    End Property

    Public Property Regular_Price_NR() As System.Nullable(Of Decimal)
        Get
            If (m_Regular_Price_NR.HasValue = False) Then
                Return Nothing
            Else
                ' As with Price_NR, the Decimal comes back with its stored scale.
                Return New System.Nullable(Of Decimal)(CType(m_Regular_Price_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' This setter makes no comparison with Price_NR, so Regular_Price_NR may be below,
            ' equal to or above the current price. Example: Price_NR 2.5 and Regular_Price_NR 2.0
            ' are both accepted.
            If (Value.HasValue = True And m_Regular_Price_NR.HasValue = False) Then
                m_Regular_Price_NR = Value
                NotifyPropertyChanged("Regular_Price_NR")
            ElseIf (m_Regular_Price_NR.HasValue = True And Value.HasValue = False) Then
                m_Regular_Price_NR = Value
                NotifyPropertyChanged("Regular_Price_NR")
            ElseIf (Value.HasValue = True And m_Regular_Price_NR.HasValue = True) Then
                If (Value.Equals(m_Regular_Price_NR) = False) Then
                    m_Regular_Price_NR = Value
                    NotifyPropertyChanged("Regular_Price_NR")
                End If
            End If
        End Set
    End Property

    Public Property Price_Type_TX() As String
        Get
            Return m_Price_Type_TX
        End Get
        Set(ByVal Value As String)
            ' The value is free text. No list of price types is checked.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Price_Type_TX)) Then
                m_Price_Type_TX = Value
                NotifyPropertyChanged("Price_Type_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Price_Type_TX) And String.IsNullOrEmpty(Value)) Then
                m_Price_Type_TX = Value
                NotifyPropertyChanged("Price_Type_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Price_Type_TX)) Then
                If (Value.Equals(m_Price_Type_TX) = False) Then
                    m_Price_Type_TX = Value
                    NotifyPropertyChanged("Price_Type_TX")
                End If
            End If
        End Set
    End Property

    Public Property Item_Size_TX() As String
        Get
            Return m_Item_Size_TX
        End Get
        Set(ByVal Value As String)
            ' The value is kept as text, so a size such as "500 g" keeps its unit and spacing.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Size_TX)) Then
                m_Item_Size_TX = Value
                NotifyPropertyChanged("Item_Size_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Item_Size_TX) And String.IsNullOrEmpty(Value)) Then
                m_Item_Size_TX = Value
                NotifyPropertyChanged("Item_Size_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Size_TX)) Then
                If (Value.Equals(m_Item_Size_TX) = False) Then
                    m_Item_Size_TX = Value
                    NotifyPropertyChanged("Item_Size_TX")
                End If
            End If
        End Set
    End Property

    Public Property Product_Group_TX() As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(ByVal Value As String)
            ' The group is stored as given, and no lookup is done.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Group_TX)) Then
                m_Product_Group_TX = Value
                NotifyPropertyChanged("Product_Group_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Product_Group_TX) And String.IsNullOrEmpty(Value)) Then
                m_Product_Group_TX = Value
                NotifyPropertyChanged("Product_Group_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Product_Group_TX)) Then
                If (Value.Equals(m_Product_Group_TX) = False) Then
                    m_Product_Group_TX = Value
                    NotifyPropertyChanged("Product_Group_TX")
                End If
            End If
        End Set
    End Property

    Public Property Force_Tare_YN() As String
        Get
            Return m_Force_Tare_YN
        End Get
        Set(ByVal Value As String)
            ' The value is free text like the other _YN columns. The setter does not read either
            ' tare column.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Force_Tare_YN)) Then
                m_Force_Tare_YN = Value
                NotifyPropertyChanged("Force_Tare_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Force_Tare_YN) And String.IsNullOrEmpty(Value)) Then
                m_Force_Tare_YN = Value
                NotifyPropertyChanged("Force_Tare_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Force_Tare_YN)) Then
                If (Value.Equals(m_Force_Tare_YN) = False) Then
                    m_Force_Tare_YN = Value
                    NotifyPropertyChanged("Force_Tare_YN")
                End If
            End If
        End Set
    End Property

    Public Property Nutrifact_ID_TX() As String
        Get
            Return m_Nutrifact_ID_TX
        End Get
        Set(ByVal Value As String)
            ' The value is stored as text with no check that a matching record exists.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Nutrifact_ID_TX)) Then
                m_Nutrifact_ID_TX = Value
                NotifyPropertyChanged("Nutrifact_ID_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Nutrifact_ID_TX) And String.IsNullOrEmpty(Value)) Then
                m_Nutrifact_ID_TX = Value
                NotifyPropertyChanged("Nutrifact_ID_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Nutrifact_ID_TX)) Then
                If (Value.Equals(m_Nutrifact_ID_TX) = False) Then
                    m_Nutrifact_ID_TX = Value
                    NotifyPropertyChanged("Nutrifact_ID_TX")
                End If
            End If
        End Set
    End Property

    Public Property Desc_Font_Size_NR() As System.Nullable(Of Decimal)
        Get
            If (m_Desc_Font_Size_NR.HasValue = False) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Desc_Font_Size_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' There is no range check, so a zero or fractional size such as 8.5 is stored as
            ' given. By the scale rule, 8.50 assigned over 8.5 is skipped.
            If (Value.HasValue = True And m_Desc_Font_Size_NR.HasValue = False) Then
                m_Desc_Font_Size_NR = Value
                NotifyPropertyChanged("Desc_Font_Size_NR")
            ElseIf (m_Desc_Font_Size_NR.HasValue = True And Value.HasValue = False) Then
                m_Desc_Font_Size_NR = Value
                NotifyPropertyChanged("Desc_Font_Size_NR")
            ElseIf (Value.HasValue = True And m_Desc_Font_Size_NR.HasValue = True) Then
                If (Value.Equals(m_Desc_Font_Size_NR) = False) Then
                    m_Desc_Font_Size_NR = Value
                    NotifyPropertyChanged("Desc_Font_Size_NR")
                End If
            End If
        End Set
    End Property

    Public Property Ingredient_Font_Size_NR() As System.Nullable(Of Decimal)
        Get
            If (m_Ingredient_Font_Size_NR.HasValue = False) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Ingredient_Font_Size_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' This is independent of Desc_Font_Size_NR. Neither setter reads the other.
            If (Value.HasValue = True And m_Ingredient_Font_Size_NR.HasValue = False) Then
                m_Ingredient_Font_Size_NR = Value
                NotifyPropertyChanged("Ingredient_Font_Size_NR")
            ElseIf (m_Ingredient_Font_Size_NR.HasValue = True And Value.HasValue = False) Then
                m_Ingredient_Font_Size_NR = Value
                NotifyPropertyChanged("Ingredient_Font_Size_NR")
            ElseIf (Value.HasValue = True And m_Ingredient_Font_Size_NR.HasValue = True) Then
                If (Value.Equals(m_Ingredient_Font_Size_NR) = False) Then
                    m_Ingredient_Font_Size_NR = Value
                    NotifyPropertyChanged("Ingredient_Font_Size_NR")
                End If
            End If
        End Set
    End Property

    Public Property Force_Shelf_Life_YN() As String
        Get
            Return m_Force_Shelf_Life_YN
        End Get
        Set(ByVal Value As String)
            ' This setter does not read Shelf_Life_TX, so the flag may be set while the shelf life
            ' text is empty.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Force_Shelf_Life_YN)) Then
                m_Force_Shelf_Life_YN = Value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN) And String.IsNullOrEmpty(Value)) Then
                m_Force_Shelf_Life_YN = Value
                NotifyPropertyChanged("Force_Shelf_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Force_Shelf_Life_YN)) Then
                If (Value.Equals(m_Force_Shelf_Life_YN) = False) Then
                    m_Force_Shelf_Life_YN = Value
                    NotifyPropertyChanged("Force_Shelf_Life_YN")
                End If
            End If
        End Set
    End Property

    Public Property Force_Product_Life_YN() As String
        Get
            Return m_Force_Product_Life_YN
        End Get
        Set(ByVal Value As String)
            ' Any text is stored. Only the empty-string rule and the case-sensitive comparison
            ' govern when it changes.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Force_Product_Life_YN)) Then
                m_Force_Product_Life_YN = Value
                NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Force_Product_Life_YN) And String.IsNullOrEmpty(Value)) Then
                m_Force_Product_Life_YN = Value
                NotifyPropertyChanged("Force_Product_Life_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Force_Product_Life_YN)) Then
                If (Value.Equals(m_Force_Product_Life_YN) = False) Then
                    m_Force_Product_Life_YN = Value
                    NotifyPropertyChanged("Force_Product_Life_YN")
                End If
            End If
        End Set
    End Property

    Public Property Store_Item_Name_TX() As String
        Get
            Return m_Store_Item_Name_TX
        End Get
        Set(ByVal Value As String)
            ' This setter does not read Item_Name_TX. Both columns can hold different names, or
            ' one can be empty.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Store_Item_Name_TX)) Then
                m_Store_Item_Name_TX = Value
                NotifyPropertyChanged("Store_Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Store_Item_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Store_Item_Name_TX = Value
                NotifyPropertyChanged("Store_Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Store_Item_Name_TX)) Then
                If (Value.Equals(m_Store_Item_Name_TX) = False) Then
                    m_Store_Item_Name_TX = Value
                    NotifyPropertyChanged("Store_Item_Name_TX")
                End If
            End If
        End Set
    End Property

    Public Property Store_Ingredients_TX() As String
        Get
            Return m_Store_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            ' Very long text is stored and compared whole. A change of one character anywhere
            ' counts as a change and notifies.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Store_Ingredients_TX)) Then
                m_Store_Ingredients_TX = Value
                NotifyPropertyChanged("Store_Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Store_Ingredients_TX) And String.IsNullOrEmpty(Value)) Then
                m_Store_Ingredients_TX = Value
                NotifyPropertyChanged("Store_Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Store_Ingredients_TX)) Then
                If (Value.Equals(m_Store_Ingredients_TX) = False) Then
                    m_Store_Ingredients_TX = Value
                    NotifyPropertyChanged("Store_Ingredients_TX")
                End If
            End If
        End Set
    End Property

    Public Property Successfully_Transmitted_YN() As String
        Get
            Return m_Successfully_Transmitted_YN
        End Get
        Set(ByVal Value As String)
            ' Any text is accepted here. The setter does not restrict the value to "Y" or "N".
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Successfully_Transmitted_YN)) Then
                ' Example: stored Nothing, assigned "Y". The first branch stores "Y" and notifies.
                m_Successfully_Transmitted_YN = Value
                NotifyPropertyChanged("Successfully_Transmitted_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Successfully_Transmitted_YN) And String.IsNullOrEmpty(Value)) Then
                m_Successfully_Transmitted_YN = Value
                NotifyPropertyChanged("Successfully_Transmitted_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Successfully_Transmitted_YN)) Then
                If (Value.Equals(m_Successfully_Transmitted_YN) = False) Then
                    m_Successfully_Transmitted_YN = Value
                    NotifyPropertyChanged("Successfully_Transmitted_YN")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' This and each Original* property below return the value as of the last AcceptChanges. They
    ''' stay unset until AcceptChanges has run at least once.
    ''' </summary>
    Public ReadOnly Property OriginalScale_Batch_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgScale_Batch_Dtl_ID
        End Get
    End Property
    ''' <summary>
    ''' Example: AcceptChanges with Scale_Batch_ID 12, then Scale_Batch_ID set to 13. This property
    ''' still returns 12 until the next AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalScale_Batch_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgScale_Batch_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            ' CancelEdit does not touch the baseline, so after a cancelled edit this still shows
            ' the value from the last AcceptChanges, not the snapshot.
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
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
            ' Comparing this with Activ_YN is case-sensitive when done with String.Equals,
            ' matching how the setter decides that a value changed.
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalLog_TX() As String
        Get
            Return m_OrgLog_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Batch_Status_CD() As String
        Get
            Return m_OrgRef_Batch_Status_CD
        End Get
    End Property
    Public ReadOnly Property OriginalPLU_TX() As String
        Get
            Return m_OrgPLU_TX
        End Get
    End Property
    Public ReadOnly Property OriginalUnit_Of_Measure_TX() As String
        Get
            Return m_OrgUnit_Of_Measure_TX
        End Get
    End Property
    Public ReadOnly Property OriginalItem_Action_TX() As String
        Get
            Return m_OrgItem_Action_TX
        End Get
    End Property
    Public ReadOnly Property OriginalPrice_NR() As System.Nullable(Of Decimal)
        Get
            ' Comparing OriginalPrice_NR with Price_NR shows whether the price moved since the
            ' last AcceptChanges. With 2.5 accepted and 2.50 assigned since, the two compare
            ' equal, because the setter kept 2.5.
            Return m_OrgPrice_NR
        End Get
    End Property
    Public ReadOnly Property OriginalDepartment_Number_TX() As String
        Get
            Return m_OrgDepartment_Number_TX
        End Get
    End Property
    Public ReadOnly Property OriginalWrapped_Tare_NR() As System.Nullable(Of Decimal)
        Get
            ' After LoadDataFromDto with Accept False, this keeps the earlier baseline while
            ' Wrapped_Tare_NR holds the loaded value, so the two can differ without any setter
            ' call by a user.
            Return m_OrgWrapped_Tare_NR
        End Get
    End Property
    Public ReadOnly Property OriginalUnwrapped_Tare_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgUnwrapped_Tare_NR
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
    Public ReadOnly Property OriginalLabel_Format_TX() As String
        Get
            Return m_OrgLabel_Format_TX
        End Get
    End Property
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property
    Public ReadOnly Property OriginalServing_Size_TX() As String
        Get
            Return m_OrgServing_Size_TX
        End Get
    End Property
    Public ReadOnly Property OriginalServings_Per_Container_TX() As String
        Get
            Return m_OrgServings_Per_Container_TX
        End Get
    End Property
    Public ReadOnly Property OriginalIngredient_ID_TX() As String
        Get
            Return m_OrgIngredient_ID_TX
        End Get
    End Property
    Public ReadOnly Property OriginalIngredients_TX() As String
        Get
            Return m_OrgIngredients_TX
        End Get
    End Property
    Public ReadOnly Property OriginalLabel_Format2_TX() As String
        Get
            Return m_OrgLabel_Format2_TX
        End Get
    End Property
    Public ReadOnly Property OriginalItem_Name_TX() As String
        Get
            Return m_OrgItem_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalScale_Unit_Of_Measure_TX() As String
        Get
            Return m_OrgScale_Unit_Of_Measure_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRegular_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgRegular_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalPrice_Type_TX() As String
        Get
            Return m_OrgPrice_Type_TX
        End Get
    End Property
    Public ReadOnly Property OriginalItem_Size_TX() As String
        Get
            ' Like every Original* string, this returns the stored form, so Nothing and "" remain
            ' distinct here even though the setters treat them as equal.
            Return m_OrgItem_Size_TX
        End Get
    End Property
    Public ReadOnly Property OriginalProduct_Group_TX() As String
        Get
            Return m_OrgProduct_Group_TX
        End Get
    End Property
    Public ReadOnly Property OriginalForce_Tare_YN() As String
        Get
            Return m_OrgForce_Tare_YN
        End Get
    End Property
    Public ReadOnly Property OriginalNutrifact_ID_TX() As String
        Get
            Return m_OrgNutrifact_ID_TX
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
    Public ReadOnly Property OriginalStore_Item_Name_TX() As String
        Get
            Return m_OrgStore_Item_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalStore_Ingredients_TX() As String
        Get
            Return m_OrgStore_Ingredients_TX
        End Get
    End Property
    Public ReadOnly Property OriginalSuccessfully_Transmitted_YN() As String
        Get
            ' This is the last of the 41 baseline properties. A new column needs its own Original*
            ' property alongside the field groups listed in the class summary.
            Return m_OrgSuccessfully_Transmitted_YN
        End Get
    End Property

    ''' <summary>
    ''' Exposes the key to the base class as Object. With no Scale_Batch_Dtl_ID, the boxed empty
    ''' Nullable is Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' PkId reads through the property, not the field, so a set key is boxed as a Decimal.
            ' Example: key 7 gives a boxed Decimal 7, and no key gives Nothing.
            Return Me.Scale_Batch_Dtl_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads the dto and accepts it, so the Original* properties equal the dto's values afterwards.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoScaleBatchDetail)
        ' This overload always passes True. Callers that need to keep the previous baseline for
        ' comparison must use the two-argument form with Accept False.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing. The values pass through the setters, so only real changes notify.
    ''' An empty dto string does not replace a Nothing already held, and a dto Nothing does not
    ''' replace a "" already held.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoScaleBatchDetail, ByVal Accept As Boolean)

        ' The column assignments run between StartDataLoad and EndDataLoad. If dto is Nothing, the
        ' next line throws after StartDataLoad has run, and EndDataLoad is not reached.
        StartDataLoad()

        ' m_Dto is replaced before any column is read, so it refers to the incoming dto even if a
        ' handler called from a later setter throws.
        m_Dto = dto
        ' Taking the dto's Guid keeps this object paired with the dto. A later GetDto hands the
        ' same Guid back.
        Me.DtoGUID = dto.DtoGUID
        ' The deletion flag is taken from the dto. The insert and change flags are not read here.
        Me.IsDeleted = dto.IsDeleted

        ' The key is loaded first, so handlers reacting to the first column notification already
        ' see the incoming key through PkId.
        Me.Scale_Batch_Dtl_ID = dto.Scale_Batch_Dtl_ID
        Me.Scale_Batch_ID = dto.Scale_Batch_ID
        Me.Item_ID = dto.Item_ID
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
        ' Example: loading a dto with Price_NR 2.50 into an object already holding 2.5 keeps 2.5
        ' and raises no notification. Into a fresh object the same dto stores 2.50 and notifies.
        Me.Price_NR = dto.Price_NR
        Me.Department_Number_TX = dto.Department_Number_TX
        Me.Wrapped_Tare_NR = dto.Wrapped_Tare_NR
        Me.Unwrapped_Tare_NR = dto.Unwrapped_Tare_NR
        Me.Shelf_Life_TX = dto.Shelf_Life_TX
        Me.Product_Life_TX = dto.Product_Life_TX
        Me.Label_Format_TX = dto.Label_Format_TX
        Me.UPC_TX = dto.UPC_TX
        Me.Serving_Size_TX = dto.Serving_Size_TX
        Me.Servings_Per_Container_TX = dto.Servings_Per_Container_TX
        Me.Ingredient_ID_TX = dto.Ingredient_ID_TX
        Me.Ingredients_TX = dto.Ingredients_TX
        Me.Label_Format2_TX = dto.Label_Format2_TX
        Me.Item_Name_TX = dto.Item_Name_TX
        Me.Scale_Unit_Of_Measure_TX = dto.Scale_Unit_Of_Measure_TX
        Me.Regular_Price_NR = dto.Regular_Price_NR
        Me.Price_Type_TX = dto.Price_Type_TX
        Me.Item_Size_TX = dto.Item_Size_TX
        Me.Product_Group_TX = dto.Product_Group_TX
        Me.Force_Tare_YN = dto.Force_Tare_YN
        Me.Nutrifact_ID_TX = dto.Nutrifact_ID_TX
        Me.Desc_Font_Size_NR = dto.Desc_Font_Size_NR
        Me.Ingredient_Font_Size_NR = dto.Ingredient_Font_Size_NR
        Me.Force_Shelf_Life_YN = dto.Force_Shelf_Life_YN
        Me.Force_Product_Life_YN = dto.Force_Product_Life_YN
        Me.Store_Item_Name_TX = dto.Store_Item_Name_TX
        Me.Store_Ingredients_TX = dto.Store_Ingredients_TX
        ' Every column in the dto has now passed through its setter. A column left out of this
        ' block would keep its old value without any error.
        Me.Successfully_Transmitted_YN = dto.Successfully_Transmitted_YN

        EndDataLoad()

        ' AcceptChanges runs after EndDataLoad, so the baseline holds the loaded values. With
        ' Accept False, Original* keep the previous baseline, and the loaded values can be
        ' compared against it.
        If (Accept) = True Then AcceptChanges()

        ' This runs after AcceptChanges, so with Accept True the baseline is already set when the
        ' children load.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and keeps it in m_Dto. Dtos returned by earlier calls are not
    ''' updated.
    ''' </summary>
    Public Function GetDto() As dtoScaleBatchDetail

        m_Dto = New dtoScaleBatchDetail()
        ' The Guid is copied back so the dto can be matched to the object that produced it.
        ' Because GetClone gives a clone a new Guid, dtos from a source and its clone carry
        ' different Guids.
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is sent in every case, whatever the insert or change state, so a deleted
        ' object that was also inserted sends both flags True.
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence. An inserted object that was also edited sends IsInserted
        ' True and leaves HasChanges at the dto's default. These flags are only ever set to True
        ' here, so the dto's defaults decide the False case.
        If Me.IsInserted = True Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges = True Then
                m_Dto.HasChanges = True
            End If
        End If
        ' Columns are read through the getters, so the dto receives values exactly as stored.
        ' Nothing and "" stay distinct, and each Decimal keeps the scale it was first stored with.
        m_Dto.Scale_Batch_Dtl_ID = Me.Scale_Batch_Dtl_ID
        m_Dto.Scale_Batch_ID = Me.Scale_Batch_ID
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Log_TX = Me.Log_TX
        m_Dto.Ref_Batch_Status_CD = Me.Ref_Batch_Status_CD
        m_Dto.PLU_TX = Me.PLU_TX
        m_Dto.Unit_Of_Measure_TX = Me.Unit_Of_Measure_TX
        m_Dto.Item_Action_TX = Me.Item_Action_TX
        m_Dto.Price_NR = Me.Price_NR
        m_Dto.Department_Number_TX = Me.Department_Number_TX
        m_Dto.Wrapped_Tare_NR = Me.Wrapped_Tare_NR
        m_Dto.Unwrapped_Tare_NR = Me.Unwrapped_Tare_NR
        m_Dto.Shelf_Life_TX = Me.Shelf_Life_TX
        m_Dto.Product_Life_TX = Me.Product_Life_TX
        m_Dto.Label_Format_TX = Me.Label_Format_TX
        m_Dto.UPC_TX = Me.UPC_TX
        m_Dto.Serving_Size_TX = Me.Serving_Size_TX
        m_Dto.Servings_Per_Container_TX = Me.Servings_Per_Container_TX
        m_Dto.Ingredient_ID_TX = Me.Ingredient_ID_TX
        m_Dto.Ingredients_TX = Me.Ingredients_TX
        m_Dto.Label_Format2_TX = Me.Label_Format2_TX
        m_Dto.Item_Name_TX = Me.Item_Name_TX
        m_Dto.Scale_Unit_Of_Measure_TX = Me.Scale_Unit_Of_Measure_TX
        m_Dto.Regular_Price_NR = Me.Regular_Price_NR
        m_Dto.Price_Type_TX = Me.Price_Type_TX
        m_Dto.Item_Size_TX = Me.Item_Size_TX
        m_Dto.Product_Group_TX = Me.Product_Group_TX
        m_Dto.Force_Tare_YN = Me.Force_Tare_YN
        m_Dto.Nutrifact_ID_TX = Me.Nutrifact_ID_TX
        m_Dto.Desc_Font_Size_NR = Me.Desc_Font_Size_NR
        m_Dto.Ingredient_Font_Size_NR = Me.Ingredient_Font_Size_NR
        m_Dto.Force_Shelf_Life_YN = Me.Force_Shelf_Life_YN
        m_Dto.Force_Product_Life_YN = Me.Force_Product_Life_YN
        m_Dto.Store_Item_Name_TX = Me.Store_Item_Name_TX
        m_Dto.Store_Ingredients_TX = Me.Store_Ingredients_TX
        ' The current values are sent, not the Original* baseline, so the dto reflects edits made
        ' since the last AcceptChanges and carries nothing about what they replaced.
        m_Dto.Successfully_Transmitted_YN = Me.Successfully_Transmitted_YN

        ' By this point m_Dto already refers to the new dto with all columns set.
        GetChildDtos()

        ' The returned instance is the one now held in m_Dto. Changes the caller makes to it are
        ' visible through m_Dto until the next GetDto or LoadDataFromDto replaces it.
        Return m_Dto

    End Function


    ''' <summary>
    ''' Produces a separate object with a new DtoGUID. IsDeleted, Selected, ParentList, the edit
    ''' snapshot, the baseline and m_Dto are not copied. Values go through the setters of a freshly
    ''' constructed object, so an empty source string leaves the clone's field as it was after
    ''' construction when that field is also empty.
    ''' </summary>
    Public Function GetClone() As ScaleBatchDetail

        ' The clone uses the parameterless constructor, so LoadNew runs for it before any column
        ' is copied. Each copy below then goes through the clone's setters against whatever
        ' LoadNew left.
        Dim r = New ScaleBatchDetail()
        ' The new Guid is assigned before the columns, so a GetDto on the clone never carries the
        ' source's Guid.
        r.DtoGUID = System.Guid.NewGuid()
        ' The primary key is copied as well, so after this call both objects report the same PkId.
        r.Scale_Batch_Dtl_ID = Me.Scale_Batch_Dtl_ID
        r.Scale_Batch_ID = Me.Scale_Batch_ID
        r.Item_ID = Me.Item_ID
        r.Creat_DT = Me.Creat_DT
        r.Creat_BY = Me.Creat_BY
        r.Mod_DT = Me.Mod_DT
        r.Mod_BY = Me.Mod_BY
        ' If construction left the clone's Activ_YN at "Y" and the source also holds "Y", Equals
        ' is True and nothing is raised. A source holding "N" replaces it and notifies.
        r.Activ_YN = Me.Activ_YN
        r.Log_TX = Me.Log_TX
        ' When the source's status is Nothing or "" and the clone's field already holds text, the
        ' empty branch stores the source's empty value. If both are empty, the clone keeps its own
        ' form.
        r.Ref_Batch_Status_CD = Me.Ref_Batch_Status_CD
        r.PLU_TX = Me.PLU_TX
        r.Unit_Of_Measure_TX = Me.Unit_Of_Measure_TX
        r.Item_Action_TX = Me.Item_Action_TX
        r.Price_NR = Me.Price_NR
        r.Department_Number_TX = Me.Department_Number_TX
        r.Wrapped_Tare_NR = Me.Wrapped_Tare_NR
        r.Unwrapped_Tare_NR = Me.Unwrapped_Tare_NR
        r.Shelf_Life_TX = Me.Shelf_Life_TX
        r.Product_Life_TX = Me.Product_Life_TX
        r.Label_Format_TX = Me.Label_Format_TX
        r.UPC_TX = Me.UPC_TX
        r.Serving_Size_TX = Me.Serving_Size_TX
        r.Servings_Per_Container_TX = Me.Servings_Per_Container_TX
        r.Ingredient_ID_TX = Me.Ingredient_ID_TX
        r.Ingredients_TX = Me.Ingredients_TX
        r.Label_Format2_TX = Me.Label_Format2_TX
        r.Item_Name_TX = Me.Item_Name_TX
        r.Scale_Unit_Of_Measure_TX = Me.Scale_Unit_Of_Measure_TX
        r.Regular_Price_NR = Me.Regular_Price_NR
        r.Price_Type_TX = Me.Price_Type_TX
        r.Item_Size_TX = Me.Item_Size_TX
        r.Product_Group_TX = Me.Product_Group_TX
        r.Force_Tare_YN = Me.Force_Tare_YN
        r.Nutrifact_ID_TX = Me.Nutrifact_ID_TX
        r.Desc_Font_Size_NR = Me.Desc_Font_Size_NR
        r.Ingredient_Font_Size_NR = Me.Ingredient_Font_Size_NR
        r.Force_Shelf_Life_YN = Me.Force_Shelf_Life_YN
        r.Force_Product_Life_YN = Me.Force_Product_Life_YN
        r.Store_Item_Name_TX = Me.Store_Item_Name_TX
        r.Store_Ingredients_TX = Me.Store_Ingredients_TX
        ' The clone's m_Editing, baseline and snapshot are untouched by these copies. A BeginEdit
        ' on the clone snapshots the copied values, and its Original* properties stay unset until
        ' it accepts.
        r.Successfully_Transmitted_YN = Me.Successfully_Transmitted_YN

        ' The clone is not added to ParentList or any collection. The caller decides where it
        ' goes, and CancelEdit on the clone removes nothing until its ParentList is set.
        Return r

    End Function


End Class
