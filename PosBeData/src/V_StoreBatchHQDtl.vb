Imports System
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon

''' <summary>
''' One detail line of a headquarters store batch. It keeps three sets of values. The current
''' values are exposed through the properties. The Old values are captured by BeginEdit for
''' CancelEdit. The Org values are captured by AcceptChanges and exposed through the Original*
''' properties.
''' </summary>
Public Class V_StoreBatchHQDtl
    Inherits BaseBizDataObject

    ''' <summary>
    ''' The key that links this object to the dtos it exchanges. LoadDataFromDto copies it in from
    ''' the dto, and GetDto writes it out unchanged. GetClone gives the copy a new one from
    ''' Guid.NewGuid, so only a clone breaks the link. The field constructor never assigns it, so an
    ''' object built that way keeps the default Guid until a caller or a load sets one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The dto last loaded or built. Both LoadDataFromDto and GetDto replace it.
    ''' </summary>
    Private m_Dto As dtoV_StoreBatchHQDtl
    ''' <summary>
    ''' PkId reads this key through the property. It is nullable, so a line can exist before a key
    ''' is assigned, and while it has no value PkId gives Nothing. Every field in this first group
    ''' has an Old twin for BeginEdit and CancelEdit and an Org twin for AcceptChanges. All three
    ''' lists follow the same order, which makes a missing twin easy to spot.
    ''' </summary>
    Private m_Store_Batch_HQ_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Store_Batch_HQ_ID is stored on its own. Nothing in this class checks that it matches the
    ''' other lines in ParentList, and setting ParentList does not change it.
    ''' </summary>
    Private m_Store_Batch_HQ_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Item_ID and Parent_Item_ID are independent fields. No code here links or compares them, and
    ''' neither setter looks at the other.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The string fields hold exactly what was last written. The setters treat Nothing and "" as
    ''' one empty value, but the field constructor, CancelEdit and the snapshot copies move strings
    ''' as they are. So either form of empty can be found in a field, and code reading these fields
    ''' should not rely on one form.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Dept_Name As String
    Private m_Store_Catalog_ID As Nullable(Of Decimal)
    Private m_PLU_TX As String
    Private m_Modified_UPC_TX As String
    Private m_UPC_TX As String
    Private m_Batch_Dtl_Status_CD As String
    Private m_Log_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' The _YN fields from here down to VendorPartNo are plain strings. Nothing in this class
    ''' checks that they hold one letter or a fixed set of values, and no code here reads them to
    ''' decide anything. They are carried through snapshots, dtos and clones like every other field.
    ''' </summary>
    Private m_Successfully_Transmitted_YN As String
    Private m_AllFields_Editable_YN As String
    Private m_Costs_Editable_YN As String
    Private m_Ingredients_Editable_YN As String
    Private m_ItemName_Editable_YN As String
    Private m_Prices_Editable_YN As String
    Private m_TargetMargin_Editable_YN As String
    Private m_ItemNumbers_Editable_YN As String
    Private m_ScaleOptions_Editable_YN As String
    Private m_Units_Editable_YN As String
    Private m_VendorPartNo_Editable_YN As String
    ''' <summary>
    ''' This value and Amnt_NR are stored at the scale they arrive with. The setters, the
    ''' constructor and LoadDataFromDto do no rounding and no range check.
    ''' </summary>
    Private m_Target_Margin_NR As Nullable(Of Decimal)
    Private m_Ref_HQ_Store_Batch_Type_CD As String
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_Parent_Item_ID As Nullable(Of Decimal)


    ''' <summary>
    ''' Pre-edit snapshot, filled by BeginEdit and written back by CancelEdit. It is kept apart
    ''' from the Org values below, which change only in AcceptChanges.
    ''' </summary>
    Private m_OldStore_Batch_HQ_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Each Old field mirrors one current field. A new current field must be added here, to
    ''' BeginEdit and to CancelEdit together. If any of the three is missed, CancelEdit either
    ''' leaves that field at its edited value or writes back a stale one.
    ''' </summary>
    Private m_OldStore_Batch_HQ_ID As Nullable(Of Decimal)
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldDept_Name As String
    Private m_OldStore_Catalog_ID As Nullable(Of Decimal)
    Private m_OldPLU_TX As String
    Private m_OldModified_UPC_TX As String
    Private m_OldUPC_TX As String
    Private m_OldBatch_Dtl_Status_CD As String
    Private m_OldLog_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldSuccessfully_Transmitted_YN As String
    Private m_OldAllFields_Editable_YN As String
    Private m_OldCosts_Editable_YN As String
    Private m_OldIngredients_Editable_YN As String
    Private m_OldItemName_Editable_YN As String
    Private m_OldPrices_Editable_YN As String
    Private m_OldTargetMargin_Editable_YN As String
    Private m_OldItemNumbers_Editable_YN As String
    Private m_OldScaleOptions_Editable_YN As String
    Private m_OldUnits_Editable_YN As String
    Private m_OldVendorPartNo_Editable_YN As String
    Private m_OldTarget_Margin_NR As Nullable(Of Decimal)
    Private m_OldRef_HQ_Store_Batch_Type_CD As String
    Private m_OldAmnt_NR As Nullable(Of Decimal)
    Private m_OldParent_Item_ID As Nullable(Of Decimal)


    'Track the original values that were originally loaded from the database
    Private m_OrgStore_Batch_HQ_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' AcceptChanges is the only writer of these fields, and the Original* properties are the only
    ''' readers. GetDto and GetClone read none of them, so neither a dto nor a clone carries the
    ''' accepted values separately from the current ones.
    ''' </summary>
    Private m_OrgStore_Batch_HQ_ID As Nullable(Of Decimal)
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgDept_Name As String
    Private m_OrgStore_Catalog_ID As Nullable(Of Decimal)
    Private m_OrgPLU_TX As String
    Private m_OrgModified_UPC_TX As String
    Private m_OrgUPC_TX As String
    Private m_OrgBatch_Dtl_Status_CD As String
    Private m_OrgLog_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgSuccessfully_Transmitted_YN As String
    Private m_OrgAllFields_Editable_YN As String
    Private m_OrgCosts_Editable_YN As String
    Private m_OrgIngredients_Editable_YN As String
    Private m_OrgItemName_Editable_YN As String
    Private m_OrgPrices_Editable_YN As String
    Private m_OrgTargetMargin_Editable_YN As String
    Private m_OrgItemNumbers_Editable_YN As String
    Private m_OrgScaleOptions_Editable_YN As String
    Private m_OrgUnits_Editable_YN As String
    Private m_OrgVendorPartNo_Editable_YN As String
    Private m_OrgTarget_Margin_NR As Nullable(Of Decimal)
    Private m_OrgRef_HQ_Store_Batch_Type_CD As String
    Private m_OrgAmnt_NR As Nullable(Of Decimal)
    Private m_OrgParent_Item_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Friend, so code in this assembly can assign it without going through the property.
    ''' CancelEdit removes a cancelled new object from this list.
    ''' </summary>
    Friend m_ParentList As V_StoreBatchHQDtlCollection

    ''' <summary>
    ''' This constructor goes through the base class's LoadNew, unlike the field constructor below.
    ''' GetClone relies on it, so a clone starts the same way as any object created with New().
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the fields directly and does not call LoadNew. No change notices are raised, no
    ''' Old or Org snapshot is taken, and DtoGUID is not assigned. The Original* properties stay
    ''' Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(nStore_Batch_HQ_Dtl_ID As Nullable(Of Decimal), nStore_Batch_HQ_ID As Nullable(Of Decimal), nItem_ID As Nullable(Of Decimal), nName_TX As String, nDept_Name As String, nStore_Catalog_ID As Nullable(Of Decimal), nPLU_TX As String, nModified_UPC_TX As String, nUPC_TX As String, nBatch_Dtl_Status_CD As String, nLog_TX As String, nCreat_DT As Nullable(Of DateTime), nCreat_BY As String, nMod_DT As Nullable(Of DateTime), nMod_BY As String, nActiv_YN As String, nSuccessfully_Transmitted_YN As String, nAllFields_Editable_YN As String, nCosts_Editable_YN As String, nIngredients_Editable_YN As String, nItemName_Editable_YN As String, nPrices_Editable_YN As String, nTargetMargin_Editable_YN As String, nItemNumbers_Editable_YN As String, nScaleOptions_Editable_YN As String, nUnits_Editable_YN As String, nVendorPartNo_Editable_YN As String, nTarget_Margin_NR As Nullable(Of Decimal), nRef_HQ_Store_Batch_Type_CD As String, nAmnt_NR As Nullable(Of Decimal), nParent_Item_ID As Nullable(Of Decimal))
        ' The fields are assigned directly, so the setters' rules do not apply. A "" argument
        ' stays "" and a Nothing argument stays Nothing. ParentList and MatchedToTransmitItem keep
        ' their defaults.
        m_Store_Batch_HQ_Dtl_ID = nStore_Batch_HQ_Dtl_ID
        m_Store_Batch_HQ_ID = nStore_Batch_HQ_ID
        m_Item_ID = nItem_ID
        m_Name_TX = nName_TX
        m_Dept_Name = nDept_Name
        m_Store_Catalog_ID = nStore_Catalog_ID
        m_PLU_TX = nPLU_TX
        m_Modified_UPC_TX = nModified_UPC_TX
        m_UPC_TX = nUPC_TX
        m_Batch_Dtl_Status_CD = nBatch_Dtl_Status_CD
        m_Log_TX = nLog_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Successfully_Transmitted_YN = nSuccessfully_Transmitted_YN
        m_AllFields_Editable_YN = nAllFields_Editable_YN
        m_Costs_Editable_YN = nCosts_Editable_YN
        m_Ingredients_Editable_YN = nIngredients_Editable_YN
        m_ItemName_Editable_YN = nItemName_Editable_YN
        m_Prices_Editable_YN = nPrices_Editable_YN
        m_TargetMargin_Editable_YN = nTargetMargin_Editable_YN
        m_ItemNumbers_Editable_YN = nItemNumbers_Editable_YN
        m_ScaleOptions_Editable_YN = nScaleOptions_Editable_YN
        m_Units_Editable_YN = nUnits_Editable_YN
        m_VendorPartNo_Editable_YN = nVendorPartNo_Editable_YN
        m_Target_Margin_NR = nTarget_Margin_NR
        m_Ref_HQ_Store_Batch_Type_CD = nRef_HQ_Store_Batch_Type_CD
        m_Amnt_NR = nAmnt_NR
        m_Parent_Item_ID = nParent_Item_ID

    End Sub

    ''' <summary>
    ''' Setting ParentList only stores the reference. It does not add this object to the collection
    ''' or remove it from an earlier one. In this class, the only use of the list is the removal of
    ''' a cancelled new object in CancelEdit.
    ''' </summary>
    Public Property ParentList() As V_StoreBatchHQDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_StoreBatchHQDtlCollection)
            ' No notice is raised here, and nothing checks that the collection holds this object.
            ' If it does not, the Remove call in CancelEdit gets an object the list never held.
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org snapshot, so the Original* properties report the
    ''' state at the last accept. The base class is called after the copy.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' All 31 current fields are copied, one line each, in field-list order. A field left out
        ' here would keep reporting the value from an earlier accept through its Original*
        ' property while the other fields moved on.
        m_OrgStore_Batch_HQ_Dtl_ID = m_Store_Batch_HQ_Dtl_ID
        m_OrgStore_Batch_HQ_ID = m_Store_Batch_HQ_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgDept_Name = m_Dept_Name
        m_OrgStore_Catalog_ID = m_Store_Catalog_ID
        m_OrgPLU_TX = m_PLU_TX
        m_OrgModified_UPC_TX = m_Modified_UPC_TX
        m_OrgUPC_TX = m_UPC_TX
        m_OrgBatch_Dtl_Status_CD = m_Batch_Dtl_Status_CD
        m_OrgLog_TX = m_Log_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgSuccessfully_Transmitted_YN = m_Successfully_Transmitted_YN
        m_OrgAllFields_Editable_YN = m_AllFields_Editable_YN
        m_OrgCosts_Editable_YN = m_Costs_Editable_YN
        m_OrgIngredients_Editable_YN = m_Ingredients_Editable_YN
        m_OrgItemName_Editable_YN = m_ItemName_Editable_YN
        m_OrgPrices_Editable_YN = m_Prices_Editable_YN
        m_OrgTargetMargin_Editable_YN = m_TargetMargin_Editable_YN
        m_OrgItemNumbers_Editable_YN = m_ItemNumbers_Editable_YN
        m_OrgScaleOptions_Editable_YN = m_ScaleOptions_Editable_YN
        m_OrgUnits_Editable_YN = m_Units_Editable_YN
        m_OrgVendorPartNo_Editable_YN = m_VendorPartNo_Editable_YN
        m_OrgTarget_Margin_NR = m_Target_Margin_NR
        m_OrgRef_HQ_Store_Batch_Type_CD = m_Ref_HQ_Store_Batch_Type_CD
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgParent_Item_ID = m_Parent_Item_ID
        ' The base step runs after the copy, so by then every Org field already equals its current
        ' field.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first BeginEdit of an edit takes the snapshot. Repeated calls while m_Editing
    ''' is set leave it alone, so CancelEdit returns to the state before the first call, not the
    ''' latest one.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Worked case: Name_TX is "A" and BeginEdit copies "A" to m_OldName_TX. Name_TX is then
        ' set to "B". A second BeginEdit skips this block, and Name_TX becomes "C". CancelEdit
        ' then writes "A" back, not "B".
        If Not m_Editing Then
            m_OldStore_Batch_HQ_Dtl_ID = m_Store_Batch_HQ_Dtl_ID
            m_OldStore_Batch_HQ_ID = m_Store_Batch_HQ_ID
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldDept_Name = m_Dept_Name
            m_OldStore_Catalog_ID = m_Store_Catalog_ID
            m_OldPLU_TX = m_PLU_TX
            m_OldModified_UPC_TX = m_Modified_UPC_TX
            m_OldUPC_TX = m_UPC_TX
            m_OldBatch_Dtl_Status_CD = m_Batch_Dtl_Status_CD
            m_OldLog_TX = m_Log_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldSuccessfully_Transmitted_YN = m_Successfully_Transmitted_YN
            m_OldAllFields_Editable_YN = m_AllFields_Editable_YN
            m_OldCosts_Editable_YN = m_Costs_Editable_YN
            m_OldIngredients_Editable_YN = m_Ingredients_Editable_YN
            m_OldItemName_Editable_YN = m_ItemName_Editable_YN
            m_OldPrices_Editable_YN = m_Prices_Editable_YN
            m_OldTargetMargin_Editable_YN = m_TargetMargin_Editable_YN
            m_OldItemNumbers_Editable_YN = m_ItemNumbers_Editable_YN
            m_OldScaleOptions_Editable_YN = m_ScaleOptions_Editable_YN
            m_OldUnits_Editable_YN = m_Units_Editable_YN
            m_OldVendorPartNo_Editable_YN = m_VendorPartNo_Editable_YN
            m_OldTarget_Margin_NR = m_Target_Margin_NR
            m_OldRef_HQ_Store_Batch_Type_CD = m_Ref_HQ_Store_Batch_Type_CD
            m_OldAmnt_NR = m_Amnt_NR
            m_OldParent_Item_ID = m_Parent_Item_ID

        End If
        ' The flag is set after the copy and on every call. A nested BeginEdit therefore leaves
        ' the flag on and the first snapshot in place until CancelEdit clears it.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Writes the Old snapshot from the first BeginEdit straight into the fields. Because the
    ''' setters are bypassed, no change notices are raised for the restored values. The Org
    ''' snapshot is not touched.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' The write-back is guarded. A CancelEdit with no BeginEdit before it changes no field
        ' value, even though the Old fields may still hold values from an earlier edit.
        If m_Editing Then
            m_Store_Batch_HQ_Dtl_ID = m_OldStore_Batch_HQ_Dtl_ID
            m_Store_Batch_HQ_ID = m_OldStore_Batch_HQ_ID
            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_Dept_Name = m_OldDept_Name
            m_Store_Catalog_ID = m_OldStore_Catalog_ID
            m_PLU_TX = m_OldPLU_TX
            m_Modified_UPC_TX = m_OldModified_UPC_TX
            m_UPC_TX = m_OldUPC_TX
            m_Batch_Dtl_Status_CD = m_OldBatch_Dtl_Status_CD
            m_Log_TX = m_OldLog_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Successfully_Transmitted_YN = m_OldSuccessfully_Transmitted_YN
            m_AllFields_Editable_YN = m_OldAllFields_Editable_YN
            m_Costs_Editable_YN = m_OldCosts_Editable_YN
            m_Ingredients_Editable_YN = m_OldIngredients_Editable_YN
            m_ItemName_Editable_YN = m_OldItemName_Editable_YN
            m_Prices_Editable_YN = m_OldPrices_Editable_YN
            m_TargetMargin_Editable_YN = m_OldTargetMargin_Editable_YN
            m_ItemNumbers_Editable_YN = m_OldItemNumbers_Editable_YN
            m_ScaleOptions_Editable_YN = m_OldScaleOptions_Editable_YN
            m_Units_Editable_YN = m_OldUnits_Editable_YN
            m_VendorPartNo_Editable_YN = m_OldVendorPartNo_Editable_YN
            m_Target_Margin_NR = m_OldTarget_Margin_NR
            m_Ref_HQ_Store_Batch_Type_CD = m_OldRef_HQ_Store_Batch_Type_CD
            m_Amnt_NR = m_OldAmnt_NR
            m_Parent_Item_ID = m_OldParent_Item_ID

        End If
        ' This runs whether or not an edit was open. A new object that is cancelled is removed
        ' from its parent list. If ParentList is Nothing, the removal is skipped.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' VB's And evaluates both operands; both are plain reads here. The removal comes after
            ' the fields are restored, so the object leaves the list already holding its pre-edit
            ' values. This method reads m_NewObject but does not change it.
            m_ParentList.Remove(Me)
        End If
        ' The flag is cleared last and on every call, so the next BeginEdit always takes a fresh
        ' snapshot, even after a CancelEdit that had no edit open.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' DtoGUID raises no notice and is outside the Old and Org snapshots, so CancelEdit does
    ''' not restore it.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            ' No comparison is made, so assigning the Guid already held just rewrites it.
            m_DtoGUID = value
        End Set
    End Property

    Public Property Store_Batch_HQ_Dtl_ID() As Nullable(Of Decimal)
        Get
            ' The getter rebuilds the Nullable from the stored value instead of returning the
            ' field. For a value type the caller gets an equal, separate value either way, or an
            ' empty Nullable when nothing is stored. The other nullable getters in this class work
            ' the same way.
            If Not m_Store_Batch_HQ_Dtl_ID.HasValue Then Return New Nullable(Of Decimal)()
            Return New Nullable(Of Decimal)(m_Store_Batch_HQ_Dtl_ID.Value)
        End Get
        Set(value As Nullable(Of Decimal))
            ' A notice is raised only for Nothing to a value, a value to Nothing, or a
            ' different value. Assigning the value already held is silent. Every nullable
            ' property in this class uses the same three-way rule.
            If value.HasValue And Not m_Store_Batch_HQ_Dtl_ID.HasValue Then
                m_Store_Batch_HQ_Dtl_ID = value
                ' The field is written before NotifyPropertyChanged is called. A listener that
                ' reads Store_Batch_HQ_Dtl_ID or PkId inside the notice therefore already sees the
                ' new key. Every setter in this class uses the same order.
                NotifyPropertyChanged("Store_Batch_HQ_Dtl_ID")
            ElseIf m_Store_Batch_HQ_Dtl_ID.HasValue And Not value.HasValue Then
                m_Store_Batch_HQ_Dtl_ID = value
                NotifyPropertyChanged("Store_Batch_HQ_Dtl_ID")
            ElseIf value.HasValue AndAlso m_Store_Batch_HQ_Dtl_ID.HasValue AndAlso Not value.Equals(m_Store_Batch_HQ_Dtl_ID) Then
                m_Store_Batch_HQ_Dtl_ID = value
                ' Equals on Nullable(Of Decimal) compares numeric values, so this third branch
                ' runs only when both sides hold numbers that differ. With 10 held, setting 11
                ' stores it and notifies. With 10 held, setting 10 matches none of the three
                ' branches, so nothing happens.
                NotifyPropertyChanged("Store_Batch_HQ_Dtl_ID")
            End If
        End Set
    End Property
    Public Property Store_Batch_HQ_ID() As Nullable(Of Decimal)
        Get
            If Not m_Store_Batch_HQ_ID.HasValue Then Return New Nullable(Of Decimal)()
            Return New Nullable(Of Decimal)(m_Store_Batch_HQ_ID.Value)
        End Get
        Set(value As Nullable(Of Decimal))
            ' Every setter passes its property name to NotifyPropertyChanged as a string literal.
            ' If a property is renamed without changing its literal, its notices go out under the
            ' old name, and bindings on the new name stop updating.
            If value.HasValue And Not m_Store_Batch_HQ_ID.HasValue Then
                m_Store_Batch_HQ_ID = value
                NotifyPropertyChanged("Store_Batch_HQ_ID")
            ElseIf m_Store_Batch_HQ_ID.HasValue And Not value.HasValue Then
                m_Store_Batch_HQ_ID = value
                NotifyPropertyChanged("Store_Batch_HQ_ID")
            ElseIf value.HasValue AndAlso m_Store_Batch_HQ_ID.HasValue AndAlso Not value.Equals(m_Store_Batch_HQ_ID) Then
                m_Store_Batch_HQ_ID = value
                NotifyPropertyChanged("Store_Batch_HQ_ID")
            End If
        End Set
    End Property
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then Return New Nullable(Of Decimal)()
            Return New Nullable(Of Decimal)(m_Item_ID.Value)
        End Get
        Set(value As Nullable(Of Decimal))
            ' Worked cases for this setter. With Nothing held, setting 7 takes the first branch.
            ' With 7 held, setting Nothing takes the second and stores Nothing. With 7 held,
            ' setting 8 takes the third. These three paths are the only ones that write the field.
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            ' The stored reference is returned as is, so Nothing and "" come back in whichever
            ' form was last written.
            Return m_Name_TX
        End Get
        Set(value As String)
            ' Nothing and "" count as the same empty value here. Switching between them stores
            ' nothing and raises no notice, so a field holding "" keeps "" when set to
            ' Nothing, and the reverse. Non-empty values compare ordinally and
            ' case-sensitively, so setting "abc" over "ABC" is stored and notified. Every
            ' string property in this class follows the same rule.
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Name_TX) Then
                ' Worked cases. With Nothing held, setting "x" takes this first branch. With "x"
                ' held, setting "" takes the second branch, which stores "" and notifies. With "x"
                ' held, setting "y" takes the third.
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX)) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) AndAlso (Not value.Equals(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Public Property Dept_Name() As String
        Get
            Return m_Dept_Name
        End Get
        Set(value As String)
            ' String.IsNullOrEmpty treats only Nothing and "" as empty, so whitespace counts as a
            ' value. Setting " " over Nothing takes the first branch. Setting " " over "  " takes
            ' the third, because the strings differ.
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Dept_Name) Then
                m_Dept_Name = value
                NotifyPropertyChanged("Dept_Name")
            ElseIf (Not String.IsNullOrEmpty(m_Dept_Name)) And String.IsNullOrEmpty(value) Then
                m_Dept_Name = value
                NotifyPropertyChanged("Dept_Name")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Dept_Name)) AndAlso (Not value.Equals(m_Dept_Name)) Then
                m_Dept_Name = value
                NotifyPropertyChanged("Dept_Name")
            End If
        End Set
    End Property
    Public Property Store_Catalog_ID() As Nullable(Of Decimal)
        Get
            If Not m_Store_Catalog_ID.HasValue Then Return New Nullable(Of Decimal)()
            Return New Nullable(Of Decimal)(m_Store_Catalog_ID.Value)
        End Get
        Set(value As Nullable(Of Decimal))
            ' The same three-way rule as the other nullable keys applies. No code here ties this
            ' value to Store_Batch_HQ_ID or Item_ID.
            If value.HasValue And Not m_Store_Catalog_ID.HasValue Then
                m_Store_Catalog_ID = value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf m_Store_Catalog_ID.HasValue And Not value.HasValue Then
                m_Store_Catalog_ID = value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf value.HasValue AndAlso m_Store_Catalog_ID.HasValue AndAlso Not value.Equals(m_Store_Catalog_ID) Then
                m_Store_Catalog_ID = value
                NotifyPropertyChanged("Store_Catalog_ID")
            End If
        End Set
    End Property
    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_PLU_TX) Then
                ' No trimming or format check is done, so leading zeros and spaces are stored as
                ' given. Setting "0123" over "123" counts as a change and is stored and notified.
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            ElseIf (Not String.IsNullOrEmpty(m_PLU_TX)) And String.IsNullOrEmpty(value) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_PLU_TX)) AndAlso (Not value.Equals(m_PLU_TX)) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            End If
        End Set
    End Property
    Public Property Modified_UPC_TX() As String
        Get
            Return m_Modified_UPC_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Modified_UPC_TX) Then
                ' Modified_UPC_TX and UPC_TX are separate fields with separate setters. Setting
                ' one never updates the other or compares against it.
                m_Modified_UPC_TX = value
                NotifyPropertyChanged("Modified_UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Modified_UPC_TX)) And String.IsNullOrEmpty(value) Then
                m_Modified_UPC_TX = value
                NotifyPropertyChanged("Modified_UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Modified_UPC_TX)) AndAlso (Not value.Equals(m_Modified_UPC_TX)) Then
                m_Modified_UPC_TX = value
                NotifyPropertyChanged("Modified_UPC_TX")
            End If
        End Set
    End Property
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(m_UPC_TX)) And String.IsNullOrEmpty(value) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_UPC_TX)) AndAlso (Not value.Equals(m_UPC_TX)) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property
    Public Property Batch_Dtl_Status_CD() As String
        Get
            Return m_Batch_Dtl_Status_CD
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Batch_Dtl_Status_CD) Then
                ' Any non-empty text is accepted, with no list of allowed codes. If a code was
                ' held, clearing it to "" or Nothing is stored and notified.
                m_Batch_Dtl_Status_CD = value
                NotifyPropertyChanged("Batch_Dtl_Status_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Batch_Dtl_Status_CD)) And String.IsNullOrEmpty(value) Then
                m_Batch_Dtl_Status_CD = value
                NotifyPropertyChanged("Batch_Dtl_Status_CD")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Batch_Dtl_Status_CD)) AndAlso (Not value.Equals(m_Batch_Dtl_Status_CD)) Then
                m_Batch_Dtl_Status_CD = value
                NotifyPropertyChanged("Batch_Dtl_Status_CD")
            End If
        End Set
    End Property
    Public Property Log_TX() As String
        Get
            Return m_Log_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Log_TX) Then
                ' The whole text is compared on each set. Writing back a long log unchanged raises
                ' no notice, while adding even one character stores the new string and raises one.
                m_Log_TX = value
                NotifyPropertyChanged("Log_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Log_TX)) And String.IsNullOrEmpty(value) Then
                m_Log_TX = value
                NotifyPropertyChanged("Log_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Log_TX)) AndAlso (Not value.Equals(m_Log_TX)) Then
                m_Log_TX = value
                NotifyPropertyChanged("Log_TX")
            End If
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then Return New Nullable(Of DateTime)()
            Return New Nullable(Of DateTime)(m_Creat_DT.Value)
        End Get
        Set(value As Nullable(Of DateTime))
            ' DateTime equality compares ticks only. A value with the same ticks but a
            ' different Kind counts as unchanged, and the stored Kind is kept.
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                ' Any tick difference takes this branch, so two times one millisecond apart are
                ' stored and notified.
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso (Not value.Equals(m_Creat_BY)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then Return New Nullable(Of DateTime)()
            Return New Nullable(Of DateTime)(m_Mod_DT.Value)
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue And Not m_Mod_DT.HasValue Then
                ' Mod_DT and Mod_BY are not stamped automatically. A change to any other property
                ' leaves both untouched, so a caller that wants them updated must set them itself.
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso (Not value.Equals(m_Mod_BY)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Activ_YN) Then
                ' Activ_YN and IsDeleted are separate. Setting this flag does not change
                ' IsDeleted, and GetDto sends both as they stand.
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso (Not value.Equals(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    Public Property Successfully_Transmitted_YN() As String
        Get
            Return m_Successfully_Transmitted_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Successfully_Transmitted_YN) Then
                ' This flag is not linked to MatchedToTransmitItem. The two are set independently,
                ' and only this one goes into dtos, clones and the snapshots.
                m_Successfully_Transmitted_YN = value
                NotifyPropertyChanged("Successfully_Transmitted_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Successfully_Transmitted_YN)) And String.IsNullOrEmpty(value) Then
                m_Successfully_Transmitted_YN = value
                NotifyPropertyChanged("Successfully_Transmitted_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Successfully_Transmitted_YN)) AndAlso (Not value.Equals(m_Successfully_Transmitted_YN)) Then
                m_Successfully_Transmitted_YN = value
                NotifyPropertyChanged("Successfully_Transmitted_YN")
            End If
        End Set
    End Property
    Public Property AllFields_Editable_YN() As String
        Get
            Return m_AllFields_Editable_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_AllFields_Editable_YN) Then
                ' The *_Editable_YN flags are only stored. No setter in this class reads them, so
                ' a flag holding a no value does not stop Amnt_NR, Name_TX or any other property
                ' from being changed. AllFields_Editable_YN is not combined with the per-area
                ' flags either.
                m_AllFields_Editable_YN = value
                NotifyPropertyChanged("AllFields_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_AllFields_Editable_YN)) And String.IsNullOrEmpty(value) Then
                m_AllFields_Editable_YN = value
                NotifyPropertyChanged("AllFields_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_AllFields_Editable_YN)) AndAlso (Not value.Equals(m_AllFields_Editable_YN)) Then
                m_AllFields_Editable_YN = value
                NotifyPropertyChanged("AllFields_Editable_YN")
            End If
        End Set
    End Property
    Public Property Costs_Editable_YN() As String
        Get
            Return m_Costs_Editable_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Costs_Editable_YN) Then
                m_Costs_Editable_YN = value
                ' Clearing a flag to "" or Nothing is stored and notified when a value was held.
                ' Afterwards the flag is empty rather than holding a no value, which matters to
                ' any code that reads it.
                NotifyPropertyChanged("Costs_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Costs_Editable_YN)) And String.IsNullOrEmpty(value) Then
                m_Costs_Editable_YN = value
                NotifyPropertyChanged("Costs_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Costs_Editable_YN)) AndAlso (Not value.Equals(m_Costs_Editable_YN)) Then
                m_Costs_Editable_YN = value
                NotifyPropertyChanged("Costs_Editable_YN")
            End If
        End Set
    End Property
    Public Property Ingredients_Editable_YN() As String
        Get
            Return m_Ingredients_Editable_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Ingredients_Editable_YN) Then
                m_Ingredients_Editable_YN = value
                NotifyPropertyChanged("Ingredients_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Ingredients_Editable_YN)) And String.IsNullOrEmpty(value) Then
                m_Ingredients_Editable_YN = value
                NotifyPropertyChanged("Ingredients_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Ingredients_Editable_YN)) AndAlso (Not value.Equals(m_Ingredients_Editable_YN)) Then
                m_Ingredients_Editable_YN = value
                NotifyPropertyChanged("Ingredients_Editable_YN")
            End If
        End Set
    End Property
    Public Property ItemName_Editable_YN() As String
        Get
            Return m_ItemName_Editable_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_ItemName_Editable_YN) Then
                m_ItemName_Editable_YN = value
                NotifyPropertyChanged("ItemName_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_ItemName_Editable_YN)) And String.IsNullOrEmpty(value) Then
                m_ItemName_Editable_YN = value
                NotifyPropertyChanged("ItemName_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_ItemName_Editable_YN)) AndAlso (Not value.Equals(m_ItemName_Editable_YN)) Then
                m_ItemName_Editable_YN = value
                NotifyPropertyChanged("ItemName_Editable_YN")
            End If
        End Set
    End Property
    Public Property Prices_Editable_YN() As String
        Get
            Return m_Prices_Editable_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Prices_Editable_YN) Then
                m_Prices_Editable_YN = value
                NotifyPropertyChanged("Prices_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Prices_Editable_YN)) And String.IsNullOrEmpty(value) Then
                m_Prices_Editable_YN = value
                NotifyPropertyChanged("Prices_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Prices_Editable_YN)) AndAlso (Not value.Equals(m_Prices_Editable_YN)) Then
                m_Prices_Editable_YN = value
                NotifyPropertyChanged("Prices_Editable_YN")
            End If
        End Set
    End Property
    Public Property TargetMargin_Editable_YN() As String
        Get
            Return m_TargetMargin_Editable_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_TargetMargin_Editable_YN) Then
                m_TargetMargin_Editable_YN = value
                NotifyPropertyChanged("TargetMargin_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_TargetMargin_Editable_YN)) And String.IsNullOrEmpty(value) Then
                m_TargetMargin_Editable_YN = value
                NotifyPropertyChanged("TargetMargin_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_TargetMargin_Editable_YN)) AndAlso (Not value.Equals(m_TargetMargin_Editable_YN)) Then
                m_TargetMargin_Editable_YN = value
                NotifyPropertyChanged("TargetMargin_Editable_YN")
            End If
        End Set
    End Property
    Public Property ItemNumbers_Editable_YN() As String
        Get
            Return m_ItemNumbers_Editable_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_ItemNumbers_Editable_YN) Then
                m_ItemNumbers_Editable_YN = value
                NotifyPropertyChanged("ItemNumbers_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_ItemNumbers_Editable_YN)) And String.IsNullOrEmpty(value) Then
                m_ItemNumbers_Editable_YN = value
                NotifyPropertyChanged("ItemNumbers_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_ItemNumbers_Editable_YN)) AndAlso (Not value.Equals(m_ItemNumbers_Editable_YN)) Then
                m_ItemNumbers_Editable_YN = value
                NotifyPropertyChanged("ItemNumbers_Editable_YN")
            End If
        End Set
    End Property
    Public Property ScaleOptions_Editable_YN() As String
        Get
            Return m_ScaleOptions_Editable_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_ScaleOptions_Editable_YN) Then
                m_ScaleOptions_Editable_YN = value
                NotifyPropertyChanged("ScaleOptions_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_ScaleOptions_Editable_YN)) And String.IsNullOrEmpty(value) Then
                m_ScaleOptions_Editable_YN = value
                NotifyPropertyChanged("ScaleOptions_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_ScaleOptions_Editable_YN)) AndAlso (Not value.Equals(m_ScaleOptions_Editable_YN)) Then
                m_ScaleOptions_Editable_YN = value
                NotifyPropertyChanged("ScaleOptions_Editable_YN")
            End If
        End Set
    End Property
    Public Property Units_Editable_YN() As String
        Get
            Return m_Units_Editable_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Units_Editable_YN) Then
                m_Units_Editable_YN = value
                NotifyPropertyChanged("Units_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Units_Editable_YN)) And String.IsNullOrEmpty(value) Then
                m_Units_Editable_YN = value
                NotifyPropertyChanged("Units_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Units_Editable_YN)) AndAlso (Not value.Equals(m_Units_Editable_YN)) Then
                m_Units_Editable_YN = value
                NotifyPropertyChanged("Units_Editable_YN")
            End If
        End Set
    End Property
    Public Property VendorPartNo_Editable_YN() As String
        Get
            Return m_VendorPartNo_Editable_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_VendorPartNo_Editable_YN) Then
                m_VendorPartNo_Editable_YN = value
                NotifyPropertyChanged("VendorPartNo_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_VendorPartNo_Editable_YN)) And String.IsNullOrEmpty(value) Then
                m_VendorPartNo_Editable_YN = value
                NotifyPropertyChanged("VendorPartNo_Editable_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_VendorPartNo_Editable_YN)) AndAlso (Not value.Equals(m_VendorPartNo_Editable_YN)) Then
                m_VendorPartNo_Editable_YN = value
                NotifyPropertyChanged("VendorPartNo_Editable_YN")
            End If
        End Set
    End Property
    Public Property Target_Margin_NR() As Nullable(Of Decimal)
        Get
            If Not m_Target_Margin_NR.HasValue Then Return New Nullable(Of Decimal)()
            Return New Nullable(Of Decimal)(m_Target_Margin_NR.Value)
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Target_Margin_NR.HasValue Then
                ' There is no range check, so negative and very large values are stored as given.
                ' The value is not recomputed from Amnt_NR or any other field.
                m_Target_Margin_NR = value
                NotifyPropertyChanged("Target_Margin_NR")
            ElseIf m_Target_Margin_NR.HasValue And Not value.HasValue Then
                m_Target_Margin_NR = value
                NotifyPropertyChanged("Target_Margin_NR")
            ElseIf value.HasValue AndAlso m_Target_Margin_NR.HasValue AndAlso Not value.Equals(m_Target_Margin_NR) Then
                m_Target_Margin_NR = value
                NotifyPropertyChanged("Target_Margin_NR")
            End If
        End Set
    End Property
    Public Property Ref_HQ_Store_Batch_Type_CD() As String
        Get
            Return m_Ref_HQ_Store_Batch_Type_CD
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Ref_HQ_Store_Batch_Type_CD) Then
                ' This code is held on each line. Nothing here compares it with the codes of other
                ' lines in ParentList.
                m_Ref_HQ_Store_Batch_Type_CD = value
                NotifyPropertyChanged("Ref_HQ_Store_Batch_Type_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_HQ_Store_Batch_Type_CD)) And String.IsNullOrEmpty(value) Then
                m_Ref_HQ_Store_Batch_Type_CD = value
                NotifyPropertyChanged("Ref_HQ_Store_Batch_Type_CD")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_HQ_Store_Batch_Type_CD)) AndAlso (Not value.Equals(m_Ref_HQ_Store_Batch_Type_CD)) Then
                m_Ref_HQ_Store_Batch_Type_CD = value
                NotifyPropertyChanged("Ref_HQ_Store_Batch_Type_CD")
            End If
        End Set
    End Property
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            If Not m_Amnt_NR.HasValue Then Return New Nullable(Of Decimal)()
            Return New Nullable(Of Decimal)(m_Amnt_NR.Value)
        End Get
        Set(value As Nullable(Of Decimal))
            ' As with the other decimal properties, 5 and 5.00 are equal here. The earlier
            ' scale stays and no notice is raised.
            If value.HasValue And Not m_Amnt_NR.HasValue Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And Not value.HasValue Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not value.Equals(m_Amnt_NR) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property
    Public Property Parent_Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Parent_Item_ID.HasValue Then Return New Nullable(Of Decimal)()
            Return New Nullable(Of Decimal)(m_Parent_Item_ID.Value)
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Parent_Item_ID.HasValue Then
                ' This value is not compared with Item_ID. Holding the same id in both, or holding
                ' Parent_Item_ID with no value, is stored like any other case.
                m_Parent_Item_ID = value
                NotifyPropertyChanged("Parent_Item_ID")
            ElseIf m_Parent_Item_ID.HasValue And Not value.HasValue Then
                m_Parent_Item_ID = value
                NotifyPropertyChanged("Parent_Item_ID")
            ElseIf value.HasValue AndAlso m_Parent_Item_ID.HasValue AndAlso Not value.Equals(m_Parent_Item_ID) Then
                m_Parent_Item_ID = value
                NotifyPropertyChanged("Parent_Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The Original* properties return the values captured by the most recent AcceptChanges.
    ''' Edits and CancelEdit do not change them.
    ''' </summary>
    Public ReadOnly Property OriginalStore_Batch_HQ_Dtl_ID() As Nullable(Of Decimal)
        Get
            ' The Original* getters return the field itself instead of rebuilding a Nullable as
            ' the current getters do. For a value type the result is the same, or an empty
            ' Nullable while the field holds none.
            Return m_OrgStore_Batch_HQ_Dtl_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStore_Batch_HQ_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_Batch_HQ_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            ' VB's = operator treats Nothing and "" as equal, while String.Equals does not. When
            ' comparing Name_TX with OriginalName_TX to find changes, the = operator matches the
            ' setters' rule for empty strings.
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDept_Name() As String
        Get
            Return m_OrgDept_Name
        End Get
    End Property
    Public ReadOnly Property OriginalStore_Catalog_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_Catalog_ID
        End Get
    End Property
    Public ReadOnly Property OriginalPLU_TX() As String
        Get
            Return m_OrgPLU_TX
        End Get
    End Property
    Public ReadOnly Property OriginalModified_UPC_TX() As String
        Get
            Return m_OrgModified_UPC_TX
        End Get
    End Property
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property
    Public ReadOnly Property OriginalBatch_Dtl_Status_CD() As String
        Get
            Return m_OrgBatch_Dtl_Status_CD
        End Get
    End Property
    Public ReadOnly Property OriginalLog_TX() As String
        Get
            Return m_OrgLog_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            ' When this is compared with Creat_DT through Nullable Equals, the DateTime Kind is
            ' ignored, as it is in the setter.
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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
    Public ReadOnly Property OriginalSuccessfully_Transmitted_YN() As String
        Get
            Return m_OrgSuccessfully_Transmitted_YN
        End Get
    End Property
    Public ReadOnly Property OriginalAllFields_Editable_YN() As String
        Get
            Return m_OrgAllFields_Editable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalCosts_Editable_YN() As String
        Get
            Return m_OrgCosts_Editable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalIngredients_Editable_YN() As String
        Get
            Return m_OrgIngredients_Editable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalItemName_Editable_YN() As String
        Get
            Return m_OrgItemName_Editable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPrices_Editable_YN() As String
        Get
            Return m_OrgPrices_Editable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalTargetMargin_Editable_YN() As String
        Get
            Return m_OrgTargetMargin_Editable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalItemNumbers_Editable_YN() As String
        Get
            Return m_OrgItemNumbers_Editable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalScaleOptions_Editable_YN() As String
        Get
            Return m_OrgScaleOptions_Editable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalUnits_Editable_YN() As String
        Get
            Return m_OrgUnits_Editable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalVendorPartNo_Editable_YN() As String
        Get
            Return m_OrgVendorPartNo_Editable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalTarget_Margin_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgTarget_Margin_NR
        End Get
    End Property
    Public ReadOnly Property OriginalRef_HQ_Store_Batch_Type_CD() As String
        Get
            Return m_OrgRef_HQ_Store_Batch_Type_CD
        End Get
    End Property
    Public ReadOnly Property OriginalAmnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property
    Public ReadOnly Property OriginalParent_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgParent_Item_ID
        End Get
    End Property

    ''' <summary>
    ''' Returns the boxed key; when the key has no value, the result is Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The property getter is used here, not the field. Boxing a Nullable(Of Decimal) that
            ' holds a value gives a boxed Decimal, not a boxed Nullable, so callers can cast PkId
            ' straight to Decimal.
            Return Store_Batch_HQ_Dtl_ID
        End Get
    End Property


    ''' <summary>
    ''' Loads and then accepts, so the Original* properties match the dto afterwards.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_StoreBatchHQDtl)
        ' After this overload returns normally, each Original* property equals the value its
        ' current property took from the dto after passing through the setter.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values pass through the property setters, so the unchanged-value rules apply. For
    ''' example, a Nothing string in the dto over a "" field leaves "" in place, and 2.00 over
    ''' 2.0 keeps 2.0.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_StoreBatchHQDtl, Accept As Boolean)
        ' This is paired with EndDataLoad below. There is no Try block, so if a dto read or a
        ' setter throws, EndDataLoad, AcceptChanges and LoadDataInChildDtos are all skipped.
        StartDataLoad()
        m_Dto = dto
        ' Throws NullReferenceException when dto is Nothing; by then m_Dto has already been
        ' replaced.
        DtoGUID = dto.DtoGUID
        ' Copied before the field values, so the deleted state comes from the dto even when
        ' the fields below raise no notice.
        IsDeleted = dto.IsDeleted
        ' Each setter still runs its own change test and raises its own notice in field order.
        ' Between notices, a listener sees a partly loaded object: earlier fields already from the
        ' dto, later ones still old. A field added to the class must also be added here, in GetDto
        ' and in GetClone.
        Store_Batch_HQ_Dtl_ID = dto.Store_Batch_HQ_Dtl_ID
        Store_Batch_HQ_ID = dto.Store_Batch_HQ_ID
        Item_ID = dto.Item_ID
        Name_TX = dto.Name_TX
        Dept_Name = dto.Dept_Name
        Store_Catalog_ID = dto.Store_Catalog_ID
        PLU_TX = dto.PLU_TX
        Modified_UPC_TX = dto.Modified_UPC_TX
        UPC_TX = dto.UPC_TX
        Batch_Dtl_Status_CD = dto.Batch_Dtl_Status_CD
        Log_TX = dto.Log_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Successfully_Transmitted_YN = dto.Successfully_Transmitted_YN
        AllFields_Editable_YN = dto.AllFields_Editable_YN
        Costs_Editable_YN = dto.Costs_Editable_YN
        Ingredients_Editable_YN = dto.Ingredients_Editable_YN
        ItemName_Editable_YN = dto.ItemName_Editable_YN
        Prices_Editable_YN = dto.Prices_Editable_YN
        TargetMargin_Editable_YN = dto.TargetMargin_Editable_YN
        ItemNumbers_Editable_YN = dto.ItemNumbers_Editable_YN
        ScaleOptions_Editable_YN = dto.ScaleOptions_Editable_YN
        Units_Editable_YN = dto.Units_Editable_YN
        VendorPartNo_Editable_YN = dto.VendorPartNo_Editable_YN
        Target_Margin_NR = dto.Target_Margin_NR
        Ref_HQ_Store_Batch_Type_CD = dto.Ref_HQ_Store_Batch_Type_CD
        Amnt_NR = dto.Amnt_NR
        Parent_Item_ID = dto.Parent_Item_ID
        ' The load ends before AcceptChanges, so the accept copies the fully loaded values into
        ' the Org snapshot.
        EndDataLoad()
        ' With Accept set to False, the Org snapshot keeps its earlier values, so the loaded
        ' values differ from the Original* properties wherever they changed.
        If Accept Then
            ' Worked case with Accept set: OriginalName_TX was "A" and the dto brings "B". After
            ' this call, both Name_TX and OriginalName_TX are "B".
            AcceptChanges()
        End If


        ' Runs after the accept step and whatever Accept is.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and replaces m_Dto. A dto handed out earlier is no longer
    ''' the one held here.
    ''' </summary>
    Public Function GetDto() As dtoV_StoreBatchHQDtl
        ' Calling GetDto twice yields two separate dtos carrying the same DtoGUID. The second call
        ' replaces the first dto in m_Dto.
        m_Dto = New dtoV_StoreBatchHQDtl()
        ' The dto carries this object's DtoGUID, whereas GetClone issues a new one.
        m_Dto.DtoGUID = DtoGUID
        ' IsDeleted is copied whatever the insert and change state. An object that is both
        ' inserted and deleted therefore yields a dto flagged IsInserted and IsDeleted together.
        m_Dto.IsDeleted = IsDeleted
        ' An inserted object is flagged only with IsInserted. HasChanges is set only for
        ' objects that are not inserted, even if an inserted object was edited afterwards.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values come from the property getters, so only current values go out. No Original* or
        ' Old value goes into the dto, and its receiver cannot tell what a field held before the
        ' edit.
        m_Dto.Store_Batch_HQ_Dtl_ID = Store_Batch_HQ_Dtl_ID
        m_Dto.Store_Batch_HQ_ID = Store_Batch_HQ_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Dept_Name = Dept_Name
        m_Dto.Store_Catalog_ID = Store_Catalog_ID
        m_Dto.PLU_TX = PLU_TX
        m_Dto.Modified_UPC_TX = Modified_UPC_TX
        m_Dto.UPC_TX = UPC_TX
        m_Dto.Batch_Dtl_Status_CD = Batch_Dtl_Status_CD
        m_Dto.Log_TX = Log_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Successfully_Transmitted_YN = Successfully_Transmitted_YN
        m_Dto.AllFields_Editable_YN = AllFields_Editable_YN
        m_Dto.Costs_Editable_YN = Costs_Editable_YN
        m_Dto.Ingredients_Editable_YN = Ingredients_Editable_YN
        m_Dto.ItemName_Editable_YN = ItemName_Editable_YN
        m_Dto.Prices_Editable_YN = Prices_Editable_YN
        m_Dto.TargetMargin_Editable_YN = TargetMargin_Editable_YN
        m_Dto.ItemNumbers_Editable_YN = ItemNumbers_Editable_YN
        m_Dto.ScaleOptions_Editable_YN = ScaleOptions_Editable_YN
        m_Dto.Units_Editable_YN = Units_Editable_YN
        m_Dto.VendorPartNo_Editable_YN = VendorPartNo_Editable_YN
        m_Dto.Target_Margin_NR = Target_Margin_NR
        m_Dto.Ref_HQ_Store_Batch_Type_CD = Ref_HQ_Store_Batch_Type_CD
        m_Dto.Amnt_NR = Amnt_NR
        m_Dto.Parent_Item_ID = Parent_Item_ID

        ' Runs once m_Dto refers to the new dto and all its fields are filled.
        GetChildDtos()

        ' The dto returned is the one just built, which m_Dto keeps until the next GetDto or
        ' LoadDataFromDto.
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy gets a new DtoGUID and the current values only. IsDeleted, ParentList,
    ''' MatchedToTransmitItem and the Old and Org snapshots are not carried over. Values are
    ''' applied through the setters of an object built by the parameterless constructor.
    ''' </summary>
    Public Function GetClone() As V_StoreBatchHQDtl
        ' The copy is built with the parameterless constructor, so it goes through the same
        ' LoadNew path as any object created with New(), not through the field constructor.
        Dim copy As New V_StoreBatchHQDtl()
        ' A fresh Guid means a dto made from the copy never carries the source's DtoGUID.
        copy.DtoGUID = Guid.NewGuid()
        ' Each value goes through the copy's setters, so the copy raises a notice for each value
        ' that differs from what it already held. The empty-string rule also applies: a "" or
        ' Nothing from the source leaves the copy's own empty form in place.
        copy.Store_Batch_HQ_Dtl_ID = Store_Batch_HQ_Dtl_ID
        copy.Store_Batch_HQ_ID = Store_Batch_HQ_ID
        copy.Item_ID = Item_ID
        copy.Name_TX = Name_TX
        copy.Dept_Name = Dept_Name
        copy.Store_Catalog_ID = Store_Catalog_ID
        copy.PLU_TX = PLU_TX
        copy.Modified_UPC_TX = Modified_UPC_TX
        copy.UPC_TX = UPC_TX
        copy.Batch_Dtl_Status_CD = Batch_Dtl_Status_CD
        copy.Log_TX = Log_TX
        copy.Creat_DT = Creat_DT
        copy.Creat_BY = Creat_BY
        copy.Mod_DT = Mod_DT
        copy.Mod_BY = Mod_BY
        copy.Activ_YN = Activ_YN
        copy.Successfully_Transmitted_YN = Successfully_Transmitted_YN
        copy.AllFields_Editable_YN = AllFields_Editable_YN
        copy.Costs_Editable_YN = Costs_Editable_YN
        copy.Ingredients_Editable_YN = Ingredients_Editable_YN
        copy.ItemName_Editable_YN = ItemName_Editable_YN
        copy.Prices_Editable_YN = Prices_Editable_YN
        copy.TargetMargin_Editable_YN = TargetMargin_Editable_YN
        copy.ItemNumbers_Editable_YN = ItemNumbers_Editable_YN
        copy.ScaleOptions_Editable_YN = ScaleOptions_Editable_YN
        copy.Units_Editable_YN = Units_Editable_YN
        copy.VendorPartNo_Editable_YN = VendorPartNo_Editable_YN
        copy.Target_Margin_NR = Target_Margin_NR
        copy.Ref_HQ_Store_Batch_Type_CD = Ref_HQ_Store_Batch_Type_CD
        copy.Amnt_NR = Amnt_NR
        ' As in every other list here, this is copied last. A field added to the class must be
        ' added to this list too, or clones will lack it.
        copy.Parent_Item_ID = Parent_Item_ID

        ' ParentList stays Nothing on the copy, so a later CancelEdit on it does no list removal,
        ' even when the copy counts as new.
        Return copy
    End Function

    ''' <summary>
    ''' In-memory flag only. It is not part of the dto, GetClone, the snapshots or CancelEdit,
    ''' and its setter raises no notice.
    ''' </summary>
    Private _MatchedToTransmitItem As Boolean

    Public Property MatchedToTransmitItem As Boolean
        Get
            Return _MatchedToTransmitItem
        End Get
        Set(value As Boolean)
            ' The flag survives LoadDataFromDto and AcceptChanges unchanged, because neither
            ' method writes it.
            _MatchedToTransmitItem = value
        End Set
    End Property

End Class
