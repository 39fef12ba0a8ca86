Imports System
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports PosCommon
Imports GalriVik 

Partial Public Class V_InventoryItemsByLocation
Inherits BaseBizDataObject

    ''' <summary>
    ''' Each item value is held three times: the current m_ field, an m_Old copy written by
    ''' BeginEdit and read by CancelEdit, and an m_Org copy written by AcceptChanges and returned by
    ''' the Original properties. A value added here needs a matching line in the full constructor,
    ''' AcceptChanges, BeginEdit, CancelEdit, its property, its Original property, LoadDataFromDto,
    ''' GetDto and GetClone, or it will be lost or not rolled back in that path.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto or last built by GetDto.
    ''' </summary>
    Private m_Dto As dtoV_InventoryItemsByLocation
    ''' <summary>
    ''' Each of the 32 current values lives in one of these fields. They are read by the property
    ''' getters and written by the setters, the full constructor and CancelEdit. Numeric values use
    ''' Nullable(Of Decimal), so Nothing and 0 are different states. For example, setting 0 over
    ''' Nothing takes the first setter branch and counts as a change.
    ''' </summary>
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Color_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' String fields can hold either Nothing or "", depending on the path that wrote them. The full
    ''' constructor and CancelEdit store either one as given, while the setters never replace one
    ''' with the other.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
    Private m_Size_TX As String
    Private m_Style_TX As String
    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Category_Name_Tx As String
    Private m_Dept_Name_Tx As String
    Private m_Value_Nr As System.Nullable(Of Decimal)
    Private m_Qty_Nr As System.Nullable(Of Decimal)
    Private m_SubCategory_Name_Tx As String
    Private m_Unit_Name_TX As String
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Mfg_Name_Tx As String
    ''' <summary>
    ''' ItemNo is a string, so its value is kept character for character. For example, leading zeros
    ''' in "0042" survive, and "42" is a different value.
    ''' </summary>
    Private m_ItemNo As String
    Private m_color_name_tx As String
    Private m_Sell_Price_Nr As System.Nullable(Of Decimal)
    Private m_Loc_Row_ID As System.Nullable(Of Decimal)
    Private m_Loc_Row_Name_Tx As String
    Private m_Loc_Level_ID As System.Nullable(Of Decimal)
    Private m_Loc_Level_Name_Tx As String
    Private m_Loc_Bin_ID As System.Nullable(Of Decimal)
    Private m_Loc_Bin_Name_Tx As String
    Private m_Ref_Bin_Type_CD As String
    Private m_Ref_Bin_Type_Name_TX As String
    Private m_Warehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    'Old Data for rollback and comparison
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' These snapshot fields stay Nothing until the first BeginEdit. CancelEdit reads them only
    ''' inside its If m_Editing block, and in this class m_Editing is set to True only at the end of
    ''' BeginEdit, after the fields are filled.
    ''' </summary>
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    Private m_OldColor_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldMfg_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Unit_CD As System.Nullable(Of Decimal)
    Private m_OldSize_TX As String
    Private m_OldStyle_TX As String
    Private m_OldSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OldDept_ID As System.Nullable(Of Decimal)
    Private m_OldCategory_Name_Tx As String
    Private m_OldDept_Name_Tx As String
    Private m_OldValue_Nr As System.Nullable(Of Decimal)
    Private m_OldQty_Nr As System.Nullable(Of Decimal)
    Private m_OldSubCategory_Name_Tx As String
    Private m_OldUnit_Name_TX As String
    Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldMfg_Name_Tx As String
    Private m_OldItemNo As String
    Private m_Oldcolor_name_tx As String
    Private m_OldSell_Price_Nr As System.Nullable(Of Decimal)
    Private m_OldLoc_Row_ID As System.Nullable(Of Decimal)
    Private m_OldLoc_Row_Name_Tx As String
    Private m_OldLoc_Level_ID As System.Nullable(Of Decimal)
    Private m_OldLoc_Level_Name_Tx As String
    Private m_OldLoc_Bin_ID As System.Nullable(Of Decimal)
    Private m_OldLoc_Bin_Name_Tx As String
    Private m_OldRef_Bin_Type_CD As String
    Private m_OldRef_Bin_Type_Name_TX As String
    Private m_OldWarehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_OldLocation_Name_TX As String
    'Original Datafor Comparison
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The m_Org set stays Nothing until AcceptChanges runs with real values. An object built by
    ''' the full constructor therefore reports Nothing from every Original property, even though its
    ''' current values are filled, unless AcceptChanges is called on it afterwards.
    ''' </summary>
    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Private m_OrgColor_ID As System.Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgMfg_ID As System.Nullable(Of Decimal)
    Private m_OrgRef_Unit_CD As System.Nullable(Of Decimal)
    Private m_OrgSize_TX As String
    Private m_OrgStyle_TX As String
    Private m_OrgSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OrgDept_ID As System.Nullable(Of Decimal)
    Private m_OrgCategory_Name_Tx As String
    Private m_OrgDept_Name_Tx As String
    Private m_OrgValue_Nr As System.Nullable(Of Decimal)
    Private m_OrgQty_Nr As System.Nullable(Of Decimal)
    Private m_OrgSubCategory_Name_Tx As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgMfg_Name_Tx As String
    Private m_OrgItemNo As String
    Private m_Orgcolor_name_tx As String
    Private m_OrgSell_Price_Nr As System.Nullable(Of Decimal)
    Private m_OrgLoc_Row_ID As System.Nullable(Of Decimal)
    Private m_OrgLoc_Row_Name_Tx As String
    Private m_OrgLoc_Level_ID As System.Nullable(Of Decimal)
    Private m_OrgLoc_Level_Name_Tx As String
    Private m_OrgLoc_Bin_ID As System.Nullable(Of Decimal)
    Private m_OrgLoc_Bin_Name_Tx As String
    Private m_OrgRef_Bin_Type_CD As String
    Private m_OrgRef_Bin_Type_Name_TX As String
    Private m_OrgWarehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_OrgLocation_Name_TX As String
    ' Reference to Parent
    Friend m_ParentList As V_InventoryItemsByLocationCollection

    ''' <summary>
    ''' Holds any object. Its setter raises no NotifyPropertyChanged, and it is not part of
    ''' BeginEdit, CancelEdit, GetDto or GetClone.
    ''' </summary>
    Private _Selected As Object
    ''' <summary>
    ''' Typed as Object, so it takes any value, including Nothing, with no conversion. A caller
    ''' reading it back has to cast it to the type it expects.
    ''' </summary>
    Public Property Selected As Object
      Get
        Return _Selected
      End Get
      Set(value As Object)
        _Selected = value
      End Set
    End Property

    ''' <summary>
    ''' Used by GetClone as the starting object before the values are copied in.
    ''' </summary>
    Public Sub New()
        ' The item fields are declared without initializers, so they start at Nothing. LoadNew is
        ' called here, but the full constructor does not call it.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, bypassing the setters, so no NotifyPropertyChanged is raised.
    ''' Empty strings, Nothing and decimal scale are kept exactly as passed. The m_Old and m_Org
    ''' copies are left at Nothing until BeginEdit or AcceptChanges runs.
    ''' </summary>
    Public Sub New(
        nItem_ID As System.Nullable(Of Decimal),
        nCategory_ID As System.Nullable(Of Decimal),
        nColor_ID As System.Nullable(Of Decimal),
        nName_TX As String,
        nMfg_ID As System.Nullable(Of Decimal),
        nRef_Unit_CD As System.Nullable(Of Decimal),
        nSize_TX As String,
        nStyle_TX As String,
        nSub_Category_ID As System.Nullable(Of Decimal),
        nDept_ID As System.Nullable(Of Decimal),
        nCategory_Name_Tx As String,
        nDept_Name_Tx As String,
        nValue_Nr As System.Nullable(Of Decimal),
        nQty_Nr As System.Nullable(Of Decimal),
        nSubCategory_Name_Tx As String,
        nUnit_Name_TX As String,
        nWarehouse_ID As System.Nullable(Of Decimal),
        nWarehouse_Name_TX As String,
        nMfg_Name_Tx As String,
        nItemNo As String,
        ncolor_name_tx As String,
        nSell_Price_Nr As System.Nullable(Of Decimal),
        nLoc_Row_ID As System.Nullable(Of Decimal),
        nLoc_Row_Name_Tx As String,
        nLoc_Level_ID As System.Nullable(Of Decimal),
        nLoc_Level_Name_Tx As String,
        nLoc_Bin_ID As System.Nullable(Of Decimal),
        nLoc_Bin_Name_Tx As String,
        nRef_Bin_Type_CD As String,
        nRef_Bin_Type_Name_TX As String,
        nWarehouse_Location_ID As System.Nullable(Of Decimal),
        nLocation_Name_TX As String)
        ' Parameters are matched by position, and many neighbours share a type. For example,
        ' nItem_ID, nCategory_ID and nColor_ID are all Nullable(Of Decimal), so a caller that
        ' swaps two of them still compiles and stores each value in the other's field.
        m_Item_ID = nItem_ID
        m_Category_ID = nCategory_ID
        m_Color_ID = nColor_ID
        m_Name_TX = nName_TX
        m_Mfg_ID = nMfg_ID
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Size_TX = nSize_TX
        m_Style_TX = nStyle_TX
        m_Sub_Category_ID = nSub_Category_ID
        m_Dept_ID = nDept_ID
        m_Category_Name_Tx = nCategory_Name_Tx
        m_Dept_Name_Tx = nDept_Name_Tx
        m_Value_Nr = nValue_Nr
        m_Qty_Nr = nQty_Nr
        m_SubCategory_Name_Tx = nSubCategory_Name_Tx
        m_Unit_Name_TX = nUnit_Name_TX
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Mfg_Name_Tx = nMfg_Name_Tx
        m_ItemNo = nItemNo
        m_color_name_tx = ncolor_name_tx
        m_Sell_Price_Nr = nSell_Price_Nr
        m_Loc_Row_ID = nLoc_Row_ID
        m_Loc_Row_Name_Tx = nLoc_Row_Name_Tx
        m_Loc_Level_ID = nLoc_Level_ID
        m_Loc_Level_Name_Tx = nLoc_Level_Name_Tx
        m_Loc_Bin_ID = nLoc_Bin_ID
        m_Loc_Bin_Name_Tx = nLoc_Bin_Name_Tx
        m_Ref_Bin_Type_CD = nRef_Bin_Type_CD
        m_Ref_Bin_Type_Name_TX = nRef_Bin_Type_Name_TX
        m_Warehouse_Location_ID = nWarehouse_Location_ID
        m_Location_Name_TX = nLocation_Name_TX
    End Sub


    ''' <summary>
    ''' Wraps the Friend field m_ParentList. CancelEdit uses this list to remove a new object from
    ''' it.
    ''' </summary>
    Public Property ParentList As V_InventoryItemsByLocationCollection
    Get
        ' Returns the reference held in m_ParentList. Because that field is Friend, code in the
        ' same assembly can also write it directly, without going through this setter.
        ParentList = m_ParentList
    End Get
    Set(Value As V_InventoryItemsByLocationCollection)
        ' Assigning a list here only stores the reference and does not add this object to the
        ' list. Clearing it to Nothing means CancelEdit no longer removes a new object from any
        ' list.
        m_ParentList = Value
    End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the m_Org set, which the Original properties return. The
    ''' copy is made before MyBase.AcceptChanges runs. Later edits, BeginEdit and CancelEdit never
    ''' write the m_Org set, so it changes only here.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' String and Nullable(Of Decimal) values are immutable, so these assignments capture the
        ' values themselves. A later setter write replaces the current field and leaves its m_Org
        ' partner as it was.
        m_OrgItem_ID = m_Item_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgColor_ID = m_Color_ID
        m_OrgName_TX = m_Name_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgSize_TX = m_Size_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_Name_Tx = m_Category_Name_Tx
        m_OrgDept_Name_Tx = m_Dept_Name_Tx
        m_OrgValue_Nr = m_Value_Nr
        m_OrgQty_Nr = m_Qty_Nr
        m_OrgSubCategory_Name_Tx = m_SubCategory_Name_Tx
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgMfg_Name_Tx = m_Mfg_Name_Tx
        m_OrgItemNo = m_ItemNo
        m_Orgcolor_name_tx = m_color_name_tx
        m_OrgSell_Price_Nr = m_Sell_Price_Nr
        m_OrgLoc_Row_ID = m_Loc_Row_ID
        m_OrgLoc_Row_Name_Tx = m_Loc_Row_Name_Tx
        m_OrgLoc_Level_ID = m_Loc_Level_ID
        m_OrgLoc_Level_Name_Tx = m_Loc_Level_Name_Tx
        m_OrgLoc_Bin_ID = m_Loc_Bin_ID
        m_OrgLoc_Bin_Name_Tx = m_Loc_Bin_Name_Tx
        m_OrgRef_Bin_Type_CD = m_Ref_Bin_Type_CD
        m_OrgRef_Bin_Type_Name_TX = m_Ref_Bin_Type_Name_TX
        m_OrgWarehouse_Location_ID = m_Warehouse_Location_ID
        m_OrgLocation_Name_TX = m_Location_Name_TX
        ' Called last, after all 32 copies, so the m_Org set already matches the current values
        ' when the base method runs.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes a snapshot of the current values so that CancelEdit can return to them. The snapshot
    ''' is not retaken while m_Editing stays True, and in this class only CancelEdit sets m_Editing
    ''' back to False.
    ''' </summary>
    Public Overrides Sub BeginEdit()
    ' The snapshot is taken only when no edit is open. A second BeginEdit before CancelEdit leaves
    ' the first snapshot in place, so CancelEdit always returns to the state at the first
    ' BeginEdit of the edit.
    If Not m_Editing Then
        ' Example: Qty_Nr is accepted as 10, then set to 12, then BeginEdit runs, then Qty_Nr is
        ' set to 15. CancelEdit then gives Qty_Nr 12, while OriginalQty_Nr still returns 10,
        ' because this block writes only the m_Old set.
        m_OldItem_ID = m_Item_ID
        m_OldCategory_ID = m_Category_ID
        m_OldColor_ID = m_Color_ID
        m_OldName_TX = m_Name_TX
        m_OldMfg_ID = m_Mfg_ID
        m_OldRef_Unit_CD = m_Ref_Unit_CD
        m_OldSize_TX = m_Size_TX
        m_OldStyle_TX = m_Style_TX
        m_OldSub_Category_ID = m_Sub_Category_ID
        m_OldDept_ID = m_Dept_ID
        m_OldCategory_Name_Tx = m_Category_Name_Tx
        m_OldDept_Name_Tx = m_Dept_Name_Tx
        m_OldValue_Nr = m_Value_Nr
        m_OldQty_Nr = m_Qty_Nr
        m_OldSubCategory_Name_Tx = m_SubCategory_Name_Tx
        m_OldUnit_Name_TX = m_Unit_Name_TX
        m_OldWarehouse_ID = m_Warehouse_ID
        m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OldMfg_Name_Tx = m_Mfg_Name_Tx
        m_OldItemNo = m_ItemNo
        m_Oldcolor_name_tx = m_color_name_tx
        m_OldSell_Price_Nr = m_Sell_Price_Nr
        m_OldLoc_Row_ID = m_Loc_Row_ID
        m_OldLoc_Row_Name_Tx = m_Loc_Row_Name_Tx
        m_OldLoc_Level_ID = m_Loc_Level_ID
        m_OldLoc_Level_Name_Tx = m_Loc_Level_Name_Tx
        m_OldLoc_Bin_ID = m_Loc_Bin_ID
        m_OldLoc_Bin_Name_Tx = m_Loc_Bin_Name_Tx
        m_OldRef_Bin_Type_CD = m_Ref_Bin_Type_CD
        m_OldRef_Bin_Type_Name_TX = m_Ref_Bin_Type_Name_TX
        m_OldWarehouse_Location_ID = m_Warehouse_Location_ID
        m_OldLocation_Name_TX = m_Location_Name_TX
    End If
    ' Set on every call, including repeated ones, so one CancelEdit ends any number of nested
    ' BeginEdit calls.
    m_Editing = true
    End Sub

    ''' <summary>
    ''' Puts back the values captured by the first BeginEdit. The fields are written directly rather
    ''' than through the properties, so no NotifyPropertyChanged is raised for the restored values.
    ''' The m_Org copy and the Original properties are not touched.
    ''' </summary>
    Public Overrides Sub CancelEdit()
    ' With no open edit, the values are left untouched, and only the parent-list check and the
    ' flag reset below run. For example, two CancelEdit calls in a row restore on the first call
    ' only, because the second finds m_Editing False.
    If m_Editing Then
        ' The restore writes the fields directly, so the setters' change rules do not apply. A
        ' snapshot holding "" is put back as "" even over Nothing, and a decimal snapshot of 5.00
        ' comes back with that same scale.
        m_Item_ID = m_OldItem_ID
        m_Category_ID = m_OldCategory_ID
        m_Color_ID = m_OldColor_ID
        m_Name_TX = m_OldName_TX
        m_Mfg_ID = m_OldMfg_ID
        m_Ref_Unit_CD = m_OldRef_Unit_CD
        m_Size_TX = m_OldSize_TX
        m_Style_TX = m_OldStyle_TX
        m_Sub_Category_ID = m_OldSub_Category_ID
        m_Dept_ID = m_OldDept_ID
        m_Category_Name_Tx = m_OldCategory_Name_Tx
        m_Dept_Name_Tx = m_OldDept_Name_Tx
        m_Value_Nr = m_OldValue_Nr
        m_Qty_Nr = m_OldQty_Nr
        m_SubCategory_Name_Tx = m_OldSubCategory_Name_Tx
        m_Unit_Name_TX = m_OldUnit_Name_TX
        m_Warehouse_ID = m_OldWarehouse_ID
        m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
        m_Mfg_Name_Tx = m_OldMfg_Name_Tx
        m_ItemNo = m_OldItemNo
        m_color_name_tx = m_Oldcolor_name_tx
        m_Sell_Price_Nr = m_OldSell_Price_Nr
        m_Loc_Row_ID = m_OldLoc_Row_ID
        m_Loc_Row_Name_Tx = m_OldLoc_Row_Name_Tx
        m_Loc_Level_ID = m_OldLoc_Level_ID
        m_Loc_Level_Name_Tx = m_OldLoc_Level_Name_Tx
        m_Loc_Bin_ID = m_OldLoc_Bin_ID
        m_Loc_Bin_Name_Tx = m_OldLoc_Bin_Name_Tx
        m_Ref_Bin_Type_CD = m_OldRef_Bin_Type_CD
        m_Ref_Bin_Type_Name_TX = m_OldRef_Bin_Type_Name_TX
        m_Warehouse_Location_ID = m_OldWarehouse_Location_ID
        m_Location_Name_TX = m_OldLocation_Name_TX
   End If
    ' This check runs whether or not an edit was open. Calling CancelEdit on a new object that has
    ' a parent list always takes it out of that list, even with no BeginEdit before it.
    If m_NewObject And m_ParentList IsNot Nothing Then
        ' Runs after the restore, so the object leaves the list already holding its pre-edit
        ' values. m_Editing is still cleared after the removal, so the removed object can start a
        ' new edit.
        m_ParentList.Remove(Me)
    End If
    ' Cleared after the restore, so the next BeginEdit takes a fresh snapshot of the values as
    ' they are then.
    m_Editing = false
    End Sub

    ''' <summary>
    ''' A plain value with no change check or notification. It is copied from and to the dto, but
    ''' not to a clone.
    ''' </summary>
    Public Property DtoGUID As Guid
    Get
        DtoGUID = m_DtoGUID
    End Get
    Set (ByVal value As Guid)
        m_DtoGUID = value
    End Set
    End Property


    Public Property Item_ID As System.Nullable(Of Decimal)        
    Get
        Item_ID = m_Item_ID
    End Get
    Set(value As System.Nullable(Of Decimal))
        ' Change rule for the nullable numeric setters below: the field is written and
        ' NotifyPropertyChanged raised only when the value really changes. Nothing to Nothing
        ' matches no branch and does nothing. The third branch compares with Decimal equality,
        ' which ignores scale. For example, if 5.0 is stored and 5.00 is set, the two are equal,
        ' so the field keeps 5.0 and no notification is sent; GetDto and GetClone then pass on
        ' 5.0.
        If value.HasValue And Not m_Item_ID.HasValue Then 
            ' First branch: an empty field takes any value. For example, going from Nothing to 0
            ' writes 0 and notifies. The first two tests use And, which evaluates both HasValue
            ' calls; these have no side effects, so the outcome is the same as with AndAlso.
            m_Item_ID = value
            NotifyPropertyChanged("Item_ID")
        ElseIf m_Item_ID.HasValue and Not value.HasValue
            ' Second branch: a stored value that is set to Nothing is cleared and notified.
            ' Nothing here refuses to clear an ID.
            m_Item_ID = value
            NotifyPropertyChanged("Item_ID")
        ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID)
        m_Item_ID = value
            NotifyPropertyChanged("Item_ID")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Category_ID, Sub_Category_ID and Dept_ID are set independently. No setter checks that they
    ''' agree with each other or with their name fields, so a new Category_ID leaves
    ''' Category_Name_Tx as it was.
    ''' </summary>
    Public Property Category_ID As System.Nullable(Of Decimal)        
    Get
        Category_ID = m_Category_ID
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Category_ID.HasValue Then 
            m_Category_ID = value
            NotifyPropertyChanged("Category_ID")
        ElseIf m_Category_ID.HasValue and Not value.HasValue
            m_Category_ID = value
            NotifyPropertyChanged("Category_ID")
        ElseIf value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not value.Equals(m_Category_ID)
        m_Category_ID = value
            NotifyPropertyChanged("Category_ID")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Changing Color_ID does not update color_name_tx. Each of the two is written only through its
    ''' own setter or the bulk copy paths, never by the other.
    ''' </summary>
    Public Property Color_ID As System.Nullable(Of Decimal)        
    Get
        Color_ID = m_Color_ID
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Color_ID.HasValue Then 
            m_Color_ID = value
            NotifyPropertyChanged("Color_ID")
        ElseIf m_Color_ID.HasValue and Not value.HasValue
            m_Color_ID = value
            NotifyPropertyChanged("Color_ID")
        ElseIf value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not value.Equals(m_Color_ID)
        m_Color_ID = value
            NotifyPropertyChanged("Color_ID")
        End If
    End Set
    End Property
    Public Property Name_TX As String        
    Get
        Name_TX = m_Name_TX
    End Get
    Set(value As String)
        ' Change rule for the string setters below: String.IsNullOrEmpty treats Nothing and ""
        ' alike. Setting "" over Nothing, or Nothing over "", matches no branch, so the field
        ' keeps whichever of the two it held and no notification is raised. Between non-empty
        ' strings, Equals is ordinal and case-sensitive, so "Bin A" to "bin A", or an added
        ' trailing space, counts as a change.
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Name_TX) Then 
            ' First branch: an empty field takes any non-empty string. For example, going from
            ' Nothing to "Tape" writes "Tape" and notifies.
            m_Name_TX = value
            NotifyPropertyChanged("Name_TX")
        ElseIf Not System.String.IsNullOrEmpty(m_Name_TX) and System.String.IsNullOrEmpty(value)
            ' Second branch: the stored text is replaced by the empty value passed in, so Nothing
            ' or "" is stored exactly as given. This is the only way a setter turns a non-empty
            ' string into an empty one.
            m_Name_TX = value
            NotifyPropertyChanged("Name_TX")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX)
            m_Name_TX = value
            NotifyPropertyChanged("Name_TX")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Any decimal is accepted as given, for example -1 or 2.5. No setter applies a range, sign or
    ''' whole-number check to an ID.
    ''' </summary>
    Public Property Mfg_ID As System.Nullable(Of Decimal)        
    Get
        Mfg_ID = m_Mfg_ID
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Mfg_ID.HasValue Then 
            m_Mfg_ID = value
            NotifyPropertyChanged("Mfg_ID")
        ElseIf m_Mfg_ID.HasValue and Not value.HasValue
            m_Mfg_ID = value
            NotifyPropertyChanged("Mfg_ID")
        ElseIf value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not value.Equals(m_Mfg_ID)
        m_Mfg_ID = value
            NotifyPropertyChanged("Mfg_ID")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Ref_Unit_CD is numeric and follows the Nothing-based rule, while Ref_Bin_Type_CD below is a
    ''' string and follows the empty-string rule.
    ''' </summary>
    Public Property Ref_Unit_CD As System.Nullable(Of Decimal)        
    Get
        Ref_Unit_CD = m_Ref_Unit_CD
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Ref_Unit_CD.HasValue Then 
            m_Ref_Unit_CD = value
            NotifyPropertyChanged("Ref_Unit_CD")
        ElseIf m_Ref_Unit_CD.HasValue and Not value.HasValue
            m_Ref_Unit_CD = value
            NotifyPropertyChanged("Ref_Unit_CD")
        ElseIf value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not value.Equals(m_Ref_Unit_CD)
        m_Ref_Unit_CD = value
            NotifyPropertyChanged("Ref_Unit_CD")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Trace: set "M" over Nothing takes the first branch and stores "M". Then set "" takes the
    ''' second branch, stores "" and notifies. Then set Nothing matches no branch, so the field
    ''' keeps "".
    ''' </summary>
    Public Property Size_TX As String        
    Get
        Size_TX = m_Size_TX
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Size_TX) Then 
            m_Size_TX = value
            NotifyPropertyChanged("Size_TX")
        ElseIf Not System.String.IsNullOrEmpty(m_Size_TX) and System.String.IsNullOrEmpty(value)
            m_Size_TX = value
            NotifyPropertyChanged("Size_TX")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Size_TX) AndAlso Not value.Equals(m_Size_TX)
            m_Size_TX = value
            NotifyPropertyChanged("Size_TX")
        End If
    End Set
    End Property
    ''' <summary>
    ''' IsNullOrEmpty does not treat whitespace as empty. A value of " " set over Nothing therefore
    ''' takes the first branch and is stored and notified, and from then on it compares ordinally
    ''' like any other text.
    ''' </summary>
    Public Property Style_TX As String        
    Get
        Style_TX = m_Style_TX
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Style_TX) Then 
            m_Style_TX = value
            NotifyPropertyChanged("Style_TX")
        ElseIf Not System.String.IsNullOrEmpty(m_Style_TX) and System.String.IsNullOrEmpty(value)
            m_Style_TX = value
            NotifyPropertyChanged("Style_TX")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Style_TX) AndAlso Not value.Equals(m_Style_TX)
            m_Style_TX = value
            NotifyPropertyChanged("Style_TX")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Setting Nothing twice, starting from 4: the first call takes the second branch and notifies,
    ''' and the second call finds both sides Nothing and does nothing. Repeated clears therefore
    ''' raise one notification.
    ''' </summary>
    Public Property Sub_Category_ID As System.Nullable(Of Decimal)        
    Get
        Sub_Category_ID = m_Sub_Category_ID
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Sub_Category_ID.HasValue Then 
            m_Sub_Category_ID = value
            NotifyPropertyChanged("Sub_Category_ID")
        ElseIf m_Sub_Category_ID.HasValue and Not value.HasValue
            m_Sub_Category_ID = value
            NotifyPropertyChanged("Sub_Category_ID")
        ElseIf value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not value.Equals(m_Sub_Category_ID)
        m_Sub_Category_ID = value
            NotifyPropertyChanged("Sub_Category_ID")
        End If
    End Set
    End Property
    Public Property Dept_ID As System.Nullable(Of Decimal)        
    Get
        Dept_ID = m_Dept_ID
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Dept_ID.HasValue Then 
            m_Dept_ID = value
            NotifyPropertyChanged("Dept_ID")
        ElseIf m_Dept_ID.HasValue and Not value.HasValue
            m_Dept_ID = value
            NotifyPropertyChanged("Dept_ID")
        ElseIf value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not value.Equals(m_Dept_ID)
        m_Dept_ID = value
            NotifyPropertyChanged("Dept_ID")
        End If
    End Set
    End Property
    Public Property Category_Name_Tx As String        
    Get
        Category_Name_Tx = m_Category_Name_Tx
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Category_Name_Tx) Then 
            m_Category_Name_Tx = value
            NotifyPropertyChanged("Category_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(m_Category_Name_Tx) and System.String.IsNullOrEmpty(value)
            m_Category_Name_Tx = value
            NotifyPropertyChanged("Category_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Category_Name_Tx) AndAlso Not value.Equals(m_Category_Name_Tx)
            m_Category_Name_Tx = value
            NotifyPropertyChanged("Category_Name_Tx")
        End If
    End Set
    End Property
    Public Property Dept_Name_Tx As String        
    Get
        Dept_Name_Tx = m_Dept_Name_Tx
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Dept_Name_Tx) Then 
            m_Dept_Name_Tx = value
            NotifyPropertyChanged("Dept_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(m_Dept_Name_Tx) and System.String.IsNullOrEmpty(value)
            m_Dept_Name_Tx = value
            NotifyPropertyChanged("Dept_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Dept_Name_Tx) AndAlso Not value.Equals(m_Dept_Name_Tx)
            m_Dept_Name_Tx = value
            NotifyPropertyChanged("Dept_Name_Tx")
        End If
    End Set
    End Property
    ''' <summary>
    ''' No sign or range check and no rounding are applied: -12.345 is stored as given, and GetDto
    ''' passes it on unchanged. Value_Nr is not computed from Qty_Nr or Sell_Price_Nr here, so
    ''' setting either of those leaves Value_Nr as it was.
    ''' </summary>
    Public Property Value_Nr As System.Nullable(Of Decimal)        
    Get
        Value_Nr = m_Value_Nr
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Value_Nr.HasValue Then 
            m_Value_Nr = value
            NotifyPropertyChanged("Value_Nr")
        ElseIf m_Value_Nr.HasValue and Not value.HasValue
            m_Value_Nr = value
            NotifyPropertyChanged("Value_Nr")
        ElseIf value.HasValue AndAlso m_Value_Nr.HasValue AndAlso Not value.Equals(m_Value_Nr)
        m_Value_Nr = value
            NotifyPropertyChanged("Value_Nr")
        End If
    End Set
    End Property
    ''' <summary>
    ''' 0 and Nothing are kept apart. Clearing 0 to Nothing takes the second branch and notifies,
    ''' and setting 0 over Nothing takes the first branch and notifies.
    ''' </summary>
    Public Property Qty_Nr As System.Nullable(Of Decimal)        
    Get
        Qty_Nr = m_Qty_Nr
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Qty_Nr.HasValue Then 
            m_Qty_Nr = value
            NotifyPropertyChanged("Qty_Nr")
        ElseIf m_Qty_Nr.HasValue and Not value.HasValue
            m_Qty_Nr = value
            NotifyPropertyChanged("Qty_Nr")
        ElseIf value.HasValue AndAlso m_Qty_Nr.HasValue AndAlso Not value.Equals(m_Qty_Nr)
        m_Qty_Nr = value
            NotifyPropertyChanged("Qty_Nr")
        End If
    End Set
    End Property
    ''' <summary>
    ''' The notification name "SubCategory_Name_Tx" has no underscore between Sub and Category,
    ''' unlike Sub_Category_ID. A listener that matches names must use each spelling exactly as
    ''' written.
    ''' </summary>
    Public Property SubCategory_Name_Tx As String        
    Get
        SubCategory_Name_Tx = m_SubCategory_Name_Tx
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_SubCategory_Name_Tx) Then 
            m_SubCategory_Name_Tx = value
            NotifyPropertyChanged("SubCategory_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(m_SubCategory_Name_Tx) and System.String.IsNullOrEmpty(value)
            m_SubCategory_Name_Tx = value
            NotifyPropertyChanged("SubCategory_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_SubCategory_Name_Tx) AndAlso Not value.Equals(m_SubCategory_Name_Tx)
            m_SubCategory_Name_Tx = value
            NotifyPropertyChanged("SubCategory_Name_Tx")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Example: with "EA" stored, setting "EA" again makes Equals True, so the third branch fails
    ''' and there is no write and no notification. Ref_Unit_CD is not touched by this setter.
    ''' </summary>
    Public Property Unit_Name_TX As String        
    Get
        Unit_Name_TX = m_Unit_Name_TX
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Unit_Name_TX) Then 
            m_Unit_Name_TX = value
            NotifyPropertyChanged("Unit_Name_TX")
        ElseIf Not System.String.IsNullOrEmpty(m_Unit_Name_TX) and System.String.IsNullOrEmpty(value)
            m_Unit_Name_TX = value
            NotifyPropertyChanged("Unit_Name_TX")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not value.Equals(m_Unit_Name_TX)
            m_Unit_Name_TX = value
            NotifyPropertyChanged("Unit_Name_TX")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Warehouse_ID and Warehouse_Location_ID are separate values. Changing one neither changes nor
    ''' checks the other, nor Warehouse_Name_TX or Location_Name_TX.
    ''' </summary>
    Public Property Warehouse_ID As System.Nullable(Of Decimal)        
    Get
        Warehouse_ID = m_Warehouse_ID
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Warehouse_ID.HasValue Then 
            m_Warehouse_ID = value
            NotifyPropertyChanged("Warehouse_ID")
        ElseIf m_Warehouse_ID.HasValue and Not value.HasValue
            m_Warehouse_ID = value
            NotifyPropertyChanged("Warehouse_ID")
        ElseIf value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not value.Equals(m_Warehouse_ID)
        m_Warehouse_ID = value
            NotifyPropertyChanged("Warehouse_ID")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Example: with "North" stored, setting "" takes the second branch, stores "" and notifies. A
    ''' later GetDto then sends "" for this value, not Nothing.
    ''' </summary>
    Public Property Warehouse_Name_TX As String        
    Get
        Warehouse_Name_TX = m_Warehouse_Name_TX
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Warehouse_Name_TX) Then 
            m_Warehouse_Name_TX = value
            NotifyPropertyChanged("Warehouse_Name_TX")
        ElseIf Not System.String.IsNullOrEmpty(m_Warehouse_Name_TX) and System.String.IsNullOrEmpty(value)
            m_Warehouse_Name_TX = value
            NotifyPropertyChanged("Warehouse_Name_TX")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not value.Equals(m_Warehouse_Name_TX)
            m_Warehouse_Name_TX = value
            NotifyPropertyChanged("Warehouse_Name_TX")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Example: the field holds Nothing and a dto load brings Nothing. No branch matches, so
    ''' nothing is written and no notification is raised.
    ''' </summary>
    Public Property Mfg_Name_Tx As String        
    Get
        Mfg_Name_Tx = m_Mfg_Name_Tx
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Mfg_Name_Tx) Then 
            m_Mfg_Name_Tx = value
            NotifyPropertyChanged("Mfg_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(m_Mfg_Name_Tx) and System.String.IsNullOrEmpty(value)
            m_Mfg_Name_Tx = value
            NotifyPropertyChanged("Mfg_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Mfg_Name_Tx) AndAlso Not value.Equals(m_Mfg_Name_Tx)
            m_Mfg_Name_Tx = value
            NotifyPropertyChanged("Mfg_Name_Tx")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Example: with "42" stored, setting "0042" finds both non-empty and different under ordinal
    ''' Equals, so the third branch writes "0042" and notifies.
    ''' </summary>
    Public Property ItemNo As String        
    Get
        ItemNo = m_ItemNo
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_ItemNo) Then 
            m_ItemNo = value
            NotifyPropertyChanged("ItemNo")
        ElseIf Not System.String.IsNullOrEmpty(m_ItemNo) and System.String.IsNullOrEmpty(value)
            m_ItemNo = value
            NotifyPropertyChanged("ItemNo")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_ItemNo) AndAlso Not value.Equals(m_ItemNo)
            m_ItemNo = value
            NotifyPropertyChanged("ItemNo")
        End If
    End Set
    End Property
    ''' <summary>
    ''' The name passed to NotifyPropertyChanged is the lower-case "color_name_tx", matching this
    ''' property's own spelling. A listener that matches names by case must use exactly this form.
    ''' </summary>
    Public Property color_name_tx As String        
    Get
        color_name_tx = m_color_name_tx
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_color_name_tx) Then 
            m_color_name_tx = value
            NotifyPropertyChanged("color_name_tx")
        ElseIf Not System.String.IsNullOrEmpty(m_color_name_tx) and System.String.IsNullOrEmpty(value)
            m_color_name_tx = value
            NotifyPropertyChanged("color_name_tx")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_color_name_tx) AndAlso Not value.Equals(m_color_name_tx)
            m_color_name_tx = value
            NotifyPropertyChanged("color_name_tx")
        End If
    End Set
    End Property
    Public Property Sell_Price_Nr As System.Nullable(Of Decimal)        
    Get
        Sell_Price_Nr = m_Sell_Price_Nr
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Sell_Price_Nr.HasValue Then 
            m_Sell_Price_Nr = value
            NotifyPropertyChanged("Sell_Price_Nr")
        ElseIf m_Sell_Price_Nr.HasValue and Not value.HasValue
            m_Sell_Price_Nr = value
            NotifyPropertyChanged("Sell_Price_Nr")
        ElseIf value.HasValue AndAlso m_Sell_Price_Nr.HasValue AndAlso Not value.Equals(m_Sell_Price_Nr)
        m_Sell_Price_Nr = value
            NotifyPropertyChanged("Sell_Price_Nr")
        End If
    End Set
    End Property
    ''' <summary>
    ''' The row, level and bin IDs are separate values with no link to each other or to their name
    ''' fields. Changing Loc_Row_ID leaves Loc_Level_ID, Loc_Bin_ID and all three names unchanged.
    ''' </summary>
    Public Property Loc_Row_ID As System.Nullable(Of Decimal)        
    Get
        Loc_Row_ID = m_Loc_Row_ID
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Loc_Row_ID.HasValue Then 
            m_Loc_Row_ID = value
            NotifyPropertyChanged("Loc_Row_ID")
        ElseIf m_Loc_Row_ID.HasValue and Not value.HasValue
            m_Loc_Row_ID = value
            NotifyPropertyChanged("Loc_Row_ID")
        ElseIf value.HasValue AndAlso m_Loc_Row_ID.HasValue AndAlso Not value.Equals(m_Loc_Row_ID)
        m_Loc_Row_ID = value
            NotifyPropertyChanged("Loc_Row_ID")
        End If
    End Set
    End Property
    Public Property Loc_Row_Name_Tx As String        
    Get
        Loc_Row_Name_Tx = m_Loc_Row_Name_Tx
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Loc_Row_Name_Tx) Then 
            m_Loc_Row_Name_Tx = value
            NotifyPropertyChanged("Loc_Row_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(m_Loc_Row_Name_Tx) and System.String.IsNullOrEmpty(value)
            m_Loc_Row_Name_Tx = value
            NotifyPropertyChanged("Loc_Row_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Loc_Row_Name_Tx) AndAlso Not value.Equals(m_Loc_Row_Name_Tx)
            m_Loc_Row_Name_Tx = value
            NotifyPropertyChanged("Loc_Row_Name_Tx")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Example: with 2 stored, setting Nothing takes the second branch, clears the field and
    ''' notifies. Loc_Level_Name_Tx keeps its text.
    ''' </summary>
    Public Property Loc_Level_ID As System.Nullable(Of Decimal)        
    Get
        Loc_Level_ID = m_Loc_Level_ID
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Loc_Level_ID.HasValue Then 
            m_Loc_Level_ID = value
            NotifyPropertyChanged("Loc_Level_ID")
        ElseIf m_Loc_Level_ID.HasValue and Not value.HasValue
            m_Loc_Level_ID = value
            NotifyPropertyChanged("Loc_Level_ID")
        ElseIf value.HasValue AndAlso m_Loc_Level_ID.HasValue AndAlso Not value.Equals(m_Loc_Level_ID)
        m_Loc_Level_ID = value
            NotifyPropertyChanged("Loc_Level_ID")
        End If
    End Set
    End Property
    Public Property Loc_Level_Name_Tx As String        
    Get
        Loc_Level_Name_Tx = m_Loc_Level_Name_Tx
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Loc_Level_Name_Tx) Then 
            m_Loc_Level_Name_Tx = value
            NotifyPropertyChanged("Loc_Level_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(m_Loc_Level_Name_Tx) and System.String.IsNullOrEmpty(value)
            m_Loc_Level_Name_Tx = value
            NotifyPropertyChanged("Loc_Level_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Loc_Level_Name_Tx) AndAlso Not value.Equals(m_Loc_Level_Name_Tx)
            m_Loc_Level_Name_Tx = value
            NotifyPropertyChanged("Loc_Level_Name_Tx")
        End If
    End Set
    End Property
    Public Property Loc_Bin_ID As System.Nullable(Of Decimal)        
    Get
        Loc_Bin_ID = m_Loc_Bin_ID
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Loc_Bin_ID.HasValue Then 
            m_Loc_Bin_ID = value
            NotifyPropertyChanged("Loc_Bin_ID")
        ElseIf m_Loc_Bin_ID.HasValue and Not value.HasValue
            m_Loc_Bin_ID = value
            NotifyPropertyChanged("Loc_Bin_ID")
        ElseIf value.HasValue AndAlso m_Loc_Bin_ID.HasValue AndAlso Not value.Equals(m_Loc_Bin_ID)
        m_Loc_Bin_ID = value
            NotifyPropertyChanged("Loc_Bin_ID")
        End If
    End Set
    End Property
    Public Property Loc_Bin_Name_Tx As String        
    Get
        Loc_Bin_Name_Tx = m_Loc_Bin_Name_Tx
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Loc_Bin_Name_Tx) Then 
            m_Loc_Bin_Name_Tx = value
            NotifyPropertyChanged("Loc_Bin_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(m_Loc_Bin_Name_Tx) and System.String.IsNullOrEmpty(value)
            m_Loc_Bin_Name_Tx = value
            NotifyPropertyChanged("Loc_Bin_Name_Tx")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Loc_Bin_Name_Tx) AndAlso Not value.Equals(m_Loc_Bin_Name_Tx)
            m_Loc_Bin_Name_Tx = value
            NotifyPropertyChanged("Loc_Bin_Name_Tx")
        End If
    End Set
    End Property
    ''' <summary>
    ''' A string, unlike the numeric Ref_Unit_CD, so setting "" over Nothing here is not seen as a
    ''' change.
    ''' </summary>
    Public Property Ref_Bin_Type_CD As String        
    Get
        Ref_Bin_Type_CD = m_Ref_Bin_Type_CD
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Ref_Bin_Type_CD) Then 
            m_Ref_Bin_Type_CD = value
            NotifyPropertyChanged("Ref_Bin_Type_CD")
        ElseIf Not System.String.IsNullOrEmpty(m_Ref_Bin_Type_CD) and System.String.IsNullOrEmpty(value)
            m_Ref_Bin_Type_CD = value
            NotifyPropertyChanged("Ref_Bin_Type_CD")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Ref_Bin_Type_CD) AndAlso Not value.Equals(m_Ref_Bin_Type_CD)
            m_Ref_Bin_Type_CD = value
            NotifyPropertyChanged("Ref_Bin_Type_CD")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Separate from Ref_Bin_Type_CD: changing the code leaves this name as it was. Either one may
    ''' be empty while the other holds text.
    ''' </summary>
    Public Property Ref_Bin_Type_Name_TX As String        
    Get
        Ref_Bin_Type_Name_TX = m_Ref_Bin_Type_Name_TX
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Ref_Bin_Type_Name_TX) Then 
            m_Ref_Bin_Type_Name_TX = value
            NotifyPropertyChanged("Ref_Bin_Type_Name_TX")
        ElseIf Not System.String.IsNullOrEmpty(m_Ref_Bin_Type_Name_TX) and System.String.IsNullOrEmpty(value)
            m_Ref_Bin_Type_Name_TX = value
            NotifyPropertyChanged("Ref_Bin_Type_Name_TX")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Ref_Bin_Type_Name_TX) AndAlso Not value.Equals(m_Ref_Bin_Type_Name_TX)
            m_Ref_Bin_Type_Name_TX = value
            NotifyPropertyChanged("Ref_Bin_Type_Name_TX")
        End If
    End Set
    End Property
    Public Property Warehouse_Location_ID As System.Nullable(Of Decimal)        
    Get
        Warehouse_Location_ID = m_Warehouse_Location_ID
    End Get
    Set(value As System.Nullable(Of Decimal))
        If value.HasValue And Not m_Warehouse_Location_ID.HasValue Then 
            m_Warehouse_Location_ID = value
            NotifyPropertyChanged("Warehouse_Location_ID")
        ElseIf m_Warehouse_Location_ID.HasValue and Not value.HasValue
            m_Warehouse_Location_ID = value
            NotifyPropertyChanged("Warehouse_Location_ID")
        ElseIf value.HasValue AndAlso m_Warehouse_Location_ID.HasValue AndAlso Not value.Equals(m_Warehouse_Location_ID)
        m_Warehouse_Location_ID = value
            NotifyPropertyChanged("Warehouse_Location_ID")
        End If
    End Set
    End Property
    ''' <summary>
    ''' Last of the 32 values, and also the last line in every block that copies the full set.
    ''' Keeping the same order in the constructor, snapshot, restore, load, dto and clone blocks
    ''' makes a missing value easy to spot.
    ''' </summary>
    Public Property Location_Name_TX As String        
    Get
        Location_Name_TX = m_Location_Name_TX
    End Get
    Set(value As String)
        If Not System.String.IsNullOrEmpty(value) And System.String.IsNullOrEmpty(m_Location_Name_TX) Then 
            m_Location_Name_TX = value
            NotifyPropertyChanged("Location_Name_TX")
        ElseIf Not System.String.IsNullOrEmpty(m_Location_Name_TX) and System.String.IsNullOrEmpty(value)
            m_Location_Name_TX = value
            NotifyPropertyChanged("Location_Name_TX")
        ElseIf Not System.String.IsNullOrEmpty(value) AndAlso Not System.String.IsNullOrEmpty(m_Location_Name_TX) AndAlso Not value.Equals(m_Location_Name_TX)
            m_Location_Name_TX = value
            NotifyPropertyChanged("Location_Name_TX")
        End If
    End Set
    End Property
    
    ''' <summary>
    ''' The Original properties below return the m_Org copy. That copy changes only in
    ''' AcceptChanges, so after an edit or a CancelEdit they still show the last accepted values.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID As System.Nullable(Of Decimal)
        Get
            ' Example: after LoadDataFromDto with Item_ID 5, OriginalItem_ID is 5. Setting Item_ID
            ' to 6 later leaves OriginalItem_ID at 5 until the next AcceptChanges.
            OriginalItem_ID = m_OrgItem_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalCategory_ID As System.Nullable(Of Decimal)
        Get
            OriginalCategory_ID = m_OrgCategory_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalColor_ID As System.Nullable(Of Decimal)
        Get
            OriginalColor_ID = m_OrgColor_ID
        End Get
    End Property
    
    ''' <summary>
    ''' Returns "" or Nothing exactly as the current field held it at the last AcceptChanges,
    ''' because that copy bypasses the setters' empty-string rule.
    ''' </summary>
    Public ReadOnly Property OriginalName_TX As String
        Get
            OriginalName_TX = m_OrgName_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalMfg_ID As System.Nullable(Of Decimal)
        Get
            OriginalMfg_ID = m_OrgMfg_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalRef_Unit_CD As System.Nullable(Of Decimal)
        Get
            OriginalRef_Unit_CD = m_OrgRef_Unit_CD
        End Get
    End Property
    
    Public ReadOnly Property OriginalSize_TX As String
        Get
            OriginalSize_TX = m_OrgSize_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalStyle_TX As String
        Get
            OriginalStyle_TX = m_OrgStyle_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalSub_Category_ID As System.Nullable(Of Decimal)
        Get
            OriginalSub_Category_ID = m_OrgSub_Category_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalDept_ID As System.Nullable(Of Decimal)
        Get
            OriginalDept_ID = m_OrgDept_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalCategory_Name_Tx As String
        Get
            OriginalCategory_Name_Tx = m_OrgCategory_Name_Tx
        End Get
    End Property
    
    Public ReadOnly Property OriginalDept_Name_Tx As String
        Get
            OriginalDept_Name_Tx = m_OrgDept_Name_Tx
        End Get
    End Property
    
    Public ReadOnly Property OriginalValue_Nr As System.Nullable(Of Decimal)
        Get
            OriginalValue_Nr = m_OrgValue_Nr
        End Get
    End Property
    
    Public ReadOnly Property OriginalQty_Nr As System.Nullable(Of Decimal)
        Get
            ' Comparing Qty_Nr with OriginalQty_Nr gives the change since the last AcceptChanges.
            ' For example, accepted 10 and current 7 give a difference of -3. If either side is
            ' Nothing, Nullable subtraction in Visual Basic gives Nothing.
            OriginalQty_Nr = m_OrgQty_Nr
        End Get
    End Property
    
    Public ReadOnly Property OriginalSubCategory_Name_Tx As String
        Get
            OriginalSubCategory_Name_Tx = m_OrgSubCategory_Name_Tx
        End Get
    End Property
    
    Public ReadOnly Property OriginalUnit_Name_TX As String
        Get
            OriginalUnit_Name_TX = m_OrgUnit_Name_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalWarehouse_ID As System.Nullable(Of Decimal)
        Get
            OriginalWarehouse_ID = m_OrgWarehouse_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalWarehouse_Name_TX As String
        Get
            OriginalWarehouse_Name_TX = m_OrgWarehouse_Name_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalMfg_Name_Tx As String
        Get
            OriginalMfg_Name_Tx = m_OrgMfg_Name_Tx
        End Get
    End Property
    
    Public ReadOnly Property OriginalItemNo As String
        Get
            OriginalItemNo = m_OrgItemNo
        End Get
    End Property
    
    Public ReadOnly Property Originalcolor_name_tx As String
        Get
            Originalcolor_name_tx = m_Orgcolor_name_tx
        End Get
    End Property
    
    Public ReadOnly Property OriginalSell_Price_Nr As System.Nullable(Of Decimal)
        Get
            OriginalSell_Price_Nr = m_OrgSell_Price_Nr
        End Get
    End Property
    
    Public ReadOnly Property OriginalLoc_Row_ID As System.Nullable(Of Decimal)
        Get
            OriginalLoc_Row_ID = m_OrgLoc_Row_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalLoc_Row_Name_Tx As String
        Get
            OriginalLoc_Row_Name_Tx = m_OrgLoc_Row_Name_Tx
        End Get
    End Property
    
    Public ReadOnly Property OriginalLoc_Level_ID As System.Nullable(Of Decimal)
        Get
            OriginalLoc_Level_ID = m_OrgLoc_Level_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalLoc_Level_Name_Tx As String
        Get
            OriginalLoc_Level_Name_Tx = m_OrgLoc_Level_Name_Tx
        End Get
    End Property
    
    Public ReadOnly Property OriginalLoc_Bin_ID As System.Nullable(Of Decimal)
        Get
            OriginalLoc_Bin_ID = m_OrgLoc_Bin_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalLoc_Bin_Name_Tx As String
        Get
            OriginalLoc_Bin_Name_Tx = m_OrgLoc_Bin_Name_Tx
        End Get
    End Property
    
    Public ReadOnly Property OriginalRef_Bin_Type_CD As String
        Get
            OriginalRef_Bin_Type_CD = m_OrgRef_Bin_Type_CD
        End Get
    End Property
    
    Public ReadOnly Property OriginalRef_Bin_Type_Name_TX As String
        Get
            OriginalRef_Bin_Type_Name_TX = m_OrgRef_Bin_Type_Name_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalWarehouse_Location_ID As System.Nullable(Of Decimal)
        Get
            OriginalWarehouse_Location_ID = m_OrgWarehouse_Location_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalLocation_Name_TX As String
        Get
            OriginalLocation_Name_TX = m_OrgLocation_Name_TX
        End Get
    End Property
    
    ''' <summary>
    ''' This record exposes no key. PkId is always Nothing, so it cannot be used to tell two rows
    ''' apart.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Behaves the same as passing Accept True. A caller that must keep the earlier Original values
    ''' has to use the two-argument overload with False.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal Dto As dtoV_InventoryItemsByLocation)
        ' The default overload accepts the loaded values as the new Original values.
        LoadDataFromDto(Dto, True)
    End Sub
    ''' <summary>
    ''' Dto must not be Nothing, because its members are read with no check. Values are assigned
    ''' through the properties, so the change rules of the setters apply here too. A Nothing in the
    ''' dto over a stored "" leaves "", and a scale-only decimal difference is not taken over. Only
    ''' the values that differ raise NotifyPropertyChanged.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal Dto As dtoV_InventoryItemsByLocation, Accept As Boolean)
        ' StartDataLoad is called before anything is read from Dto. If Dto is Nothing, reading
        ' Dto.DtoGUID throws after StartDataLoad and the m_Dto assignment have already run, and
        ' EndDataLoad is not reached, because no Try/Finally surrounds this body.
        StartDataLoad()
        ' The dto passed in is kept as m_Dto, and it stays there until the next load or GetDto
        ' replaces it.
        m_Dto = Dto
        ' DtoGUID goes through its plain setter, so it is taken from the dto on every load, even
        ' when it equals the stored GUID.
        DtoGUID = Dto.DtoGUID
        ' IsDeleted and DtoGUID are taken from the dto before the item values. They are plain
        ' assignments that the change rules do not filter.
        IsDeleted = Dto.IsDeleted
        ' Trace: with 12 stored, a dto value of 12 matches no branch and nothing happens. A dto
        ' value of Nothing takes the second branch, clears the field and notifies. A loaded dto
        ' therefore replaces a numeric value whenever the numbers differ.
        Item_ID = Dto.Item_ID
        Category_ID = Dto.Category_ID
        Color_ID = Dto.Color_ID
        ' Example: with "Shelf" stored and Nothing in the dto, the second branch clears Name_TX to
        ' Nothing and notifies.
        Name_TX = Dto.Name_TX
        Mfg_ID = Dto.Mfg_ID
        Ref_Unit_CD = Dto.Ref_Unit_CD
        Size_TX = Dto.Size_TX
        Style_TX = Dto.Style_TX
        Sub_Category_ID = Dto.Sub_Category_ID
        Dept_ID = Dto.Dept_ID
        Category_Name_Tx = Dto.Category_Name_Tx
        Dept_Name_Tx = Dto.Dept_Name_Tx
        Value_Nr = Dto.Value_Nr
        Qty_Nr = Dto.Qty_Nr
        SubCategory_Name_Tx = Dto.SubCategory_Name_Tx
        Unit_Name_TX = Dto.Unit_Name_TX
        Warehouse_ID = Dto.Warehouse_ID
        Warehouse_Name_TX = Dto.Warehouse_Name_TX
        Mfg_Name_Tx = Dto.Mfg_Name_Tx
        ItemNo = Dto.ItemNo
        color_name_tx = Dto.color_name_tx
        Sell_Price_Nr = Dto.Sell_Price_Nr
        Loc_Row_ID = Dto.Loc_Row_ID
        Loc_Row_Name_Tx = Dto.Loc_Row_Name_Tx
        Loc_Level_ID = Dto.Loc_Level_ID
        Loc_Level_Name_Tx = Dto.Loc_Level_Name_Tx
        Loc_Bin_ID = Dto.Loc_Bin_ID
        Loc_Bin_Name_Tx = Dto.Loc_Bin_Name_Tx
        Ref_Bin_Type_CD = Dto.Ref_Bin_Type_CD
        Ref_Bin_Type_Name_TX = Dto.Ref_Bin_Type_Name_TX
        Warehouse_Location_ID = Dto.Warehouse_Location_ID
        Location_Name_TX = Dto.Location_Name_TX
        ' The order matters. AcceptChanges runs after EndDataLoad, so the Original values match
        ' the loaded data. With Accept False, the Original values keep whatever they held before
        ' this load.
        EndDataLoad()
        ' Example: OriginalQty_Nr is 10 and a dto brings Qty_Nr 12. With Accept True, both Qty_Nr
        ' and OriginalQty_Nr become 12. With Accept False, Qty_Nr becomes 12 and OriginalQty_Nr
        ' stays 10.
        If Accept Then AcceptChanges()
        ' Child dtos are loaded after this object's values and its snapshot are in place, whether
        ' or not Accept was set.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and stores it in m_Dto. A dto returned earlier is not updated
    ''' by later changes to this object.
    ''' </summary>
    Public Function GetDto() As dtoV_InventoryItemsByLocation
        ' Each call builds a separate object. Two GetDto calls give two dtos with equal values,
        ' and only the second one is held in m_Dto.
        m_Dto = New dtoV_InventoryItemsByLocation
        ' DtoGUID is copied back, so a dto that is loaded and then rebuilt carries the same GUID
        ' as the one it came from.
        m_Dto.DtoGUID = DtoGUID
        ' IsDeleted is copied on its own, apart from the IsInserted and HasChanges choice below.
        ' An object that is both inserted and deleted gives a dto with IsDeleted True and
        ' IsInserted True.
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence. An inserted object gets only IsInserted = True, and
        ' HasChanges is then not set on the dto even if values were edited.
        If IsInserted Then
           m_Dto.IsInserted = True
        ElseIf HasChanges Then
          m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, which return the fields unchanged. The dto
        ' therefore gets exactly what is stored, including decimal scale and the choice between ""
        ' and Nothing.
        m_Dto.Item_ID = Item_ID
        m_Dto.Category_ID = Category_ID
        m_Dto.Color_ID = Color_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.Size_TX = Size_TX
        m_Dto.Style_TX = Style_TX
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Category_Name_Tx = Category_Name_Tx
        m_Dto.Dept_Name_Tx = Dept_Name_Tx
        m_Dto.Value_Nr = Value_Nr
        m_Dto.Qty_Nr = Qty_Nr
        m_Dto.SubCategory_Name_Tx = SubCategory_Name_Tx
        m_Dto.Unit_Name_TX = Unit_Name_TX
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
        m_Dto.Mfg_Name_Tx = Mfg_Name_Tx
        m_Dto.ItemNo = ItemNo
        m_Dto.color_name_tx = color_name_tx
        m_Dto.Sell_Price_Nr = Sell_Price_Nr
        m_Dto.Loc_Row_ID = Loc_Row_ID
        m_Dto.Loc_Row_Name_Tx = Loc_Row_Name_Tx
        m_Dto.Loc_Level_ID = Loc_Level_ID
        m_Dto.Loc_Level_Name_Tx = Loc_Level_Name_Tx
        m_Dto.Loc_Bin_ID = Loc_Bin_ID
        m_Dto.Loc_Bin_Name_Tx = Loc_Bin_Name_Tx
        m_Dto.Ref_Bin_Type_CD = Ref_Bin_Type_CD
        m_Dto.Ref_Bin_Type_Name_TX = Ref_Bin_Type_Name_TX
        m_Dto.Warehouse_Location_ID = Warehouse_Location_ID
        m_Dto.Location_Name_TX = Location_Name_TX
        ' Called after m_Dto already points to the new dto and all values are copied in.
        GetChildDtos()
        ' Returns the same reference that was just stored in m_Dto, so a caller that changes the
        ' returned dto also changes the object that m_Dto points to.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies only the 32 item values, through the properties of a new object made by the
    ''' parameterless constructor. DtoGUID, IsDeleted, Selected, ParentList and the Original values
    ''' are not carried over. The clone is not in any parent list.
    ''' </summary>
    Public Function GetClone() As V_InventoryItemsByLocation
        ' The parameterless constructor runs LoadNew, and all item fields start out as Nothing
        ' before the copies below.
        Dim ret As New V_InventoryItemsByLocation
        ' Each copy goes through the clone's setter against a field that holds Nothing. For
        ' example, source Item_ID 7 takes the first branch and raises a notification on the clone.
        ' A source Name_TX of "" matches no branch, so the clone keeps Nothing there, and the
        ' clone can differ from the source between "" and Nothing.
        ret.Item_ID = Item_ID
        ret.Category_ID = Category_ID
        ret.Color_ID = Color_ID
        ret.Name_TX = Name_TX
        ret.Mfg_ID = Mfg_ID
        ret.Ref_Unit_CD = Ref_Unit_CD
        ret.Size_TX = Size_TX
        ret.Style_TX = Style_TX
        ret.Sub_Category_ID = Sub_Category_ID
        ret.Dept_ID = Dept_ID
        ret.Category_Name_Tx = Category_Name_Tx
        ret.Dept_Name_Tx = Dept_Name_Tx
        ret.Value_Nr = Value_Nr
        ret.Qty_Nr = Qty_Nr
        ret.SubCategory_Name_Tx = SubCategory_Name_Tx
        ret.Unit_Name_TX = Unit_Name_TX
        ret.Warehouse_ID = Warehouse_ID
        ret.Warehouse_Name_TX = Warehouse_Name_TX
        ret.Mfg_Name_Tx = Mfg_Name_Tx
        ret.ItemNo = ItemNo
        ret.color_name_tx = color_name_tx
        ret.Sell_Price_Nr = Sell_Price_Nr
        ret.Loc_Row_ID = Loc_Row_ID
        ret.Loc_Row_Name_Tx = Loc_Row_Name_Tx
        ret.Loc_Level_ID = Loc_Level_ID
        ret.Loc_Level_Name_Tx = Loc_Level_Name_Tx
        ret.Loc_Bin_ID = Loc_Bin_ID
        ret.Loc_Bin_Name_Tx = Loc_Bin_Name_Tx
        ret.Ref_Bin_Type_CD = Ref_Bin_Type_CD
        ret.Ref_Bin_Type_Name_TX = Ref_Bin_Type_Name_TX
        ret.Warehouse_Location_ID = Warehouse_Location_ID
        ret.Location_Name_TX = Location_Name_TX
        ' No AcceptChanges call follows the copies, so the clone's Original properties do not show
        ' the copied values until AcceptChanges is called on it.
        Return ret
    End Function

End Class
