' Holds one purchase-order detail line as a bindable object derived from BaseBizDataObject, and
' keeps three copies of every column. The first copy is the current values behind the public
' properties. The second is an edit snapshot that BeginEdit takes and CancelEdit restores. The
' third is an accepted baseline that AcceptChanges sets and the Original properties expose. Data
' comes in through the constructors or LoadDataFromDto, which sends each value through the
' property setters between StartDataLoad and EndDataLoad and by default accepts it afterwards.
' Data goes out through GetDto, which builds a fresh transfer object flagged as inserted or
' changed, and through GetClone, which copies the current values into a new object with a new
' GUID.
Imports GalriVik
Imports PosCommon

Public Class TabletPurchaseOrderDtl
    Inherits GalriVik.BaseBizDataObject
    ''' <summary>
    ''' Identity exchanged with the transfer object. LoadDataFromDto copies it in and GetDto copies
    ''' it out. GetClone gives the clone a newly generated GUID instead of this one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last transfer object either loaded by LoadDataFromDto or built by GetDto. Each GetDto call
    ''' replaces it with a new instance, so an earlier loaded dto is not updated in place.
    ''' </summary>
    Private m_Dto As dtoTabletPurchaseOrderDtl
    ''' <summary>
    ''' Current column values. The property setters change them and raise notifications. The
    ''' parameterized constructor and CancelEdit write them directly, with no notification.
    ''' </summary>
    Private m_PO_Detail_ID As Nullable(Of Decimal)
    Private m_PO_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Vendor_PartNo_TX As String
    Private m_Item_Desc_TX As String
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_Cost_NR As Nullable(Of Decimal)
    Private m_Comments_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Local_PO_Dtl_ID As String
    Private m_Case_Cost_NR As Nullable(Of Decimal)
    Private m_Case_Qty_NR As Nullable(Of Decimal)
    Private m_Case_NR As Nullable(Of Decimal)
    Private m_Discontinued_YN As String
    Private m_Ref_Item_CD As String
    Private m_Category_Name_Tx As String
    Private m_Dept_Name_Tx As String
    Private m_Color_Name_TX As String
    Private m_ItemNum As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Vendor_Name_TX As String
    Private m_Mfg_ID As Nullable(Of Decimal)


    ''' <summary>
    ''' Edit snapshot. Only the first BeginEdit of an edit session fills it, and CancelEdit copies
    ''' it back. No other member reads these fields.
    ''' </summary>
    Private m_OldPO_Detail_ID As Nullable(Of Decimal)
    Private m_OldPO_ID As Nullable(Of Decimal)
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldVendor_PartNo_TX As String
    Private m_OldItem_Desc_TX As String
    Private m_OldWarehouse_ID As Nullable(Of Decimal)
    Private m_OldQty_NR As Nullable(Of Decimal)
    Private m_OldCost_NR As Nullable(Of Decimal)
    Private m_OldComments_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldLocal_PO_Dtl_ID As String
    Private m_OldCase_Cost_NR As Nullable(Of Decimal)
    Private m_OldCase_Qty_NR As Nullable(Of Decimal)
    Private m_OldCase_NR As Nullable(Of Decimal)
    Private m_OldDiscontinued_YN As String
    Private m_OldRef_Item_CD As String
    Private m_OldCategory_Name_Tx As String
    Private m_OldDept_Name_Tx As String
    Private m_OldColor_Name_TX As String
    Private m_OldItemNum As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldVendor_Name_TX As String
    Private m_OldMfg_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Accepted baseline. AcceptChanges copies the current values here and the Original properties
    ''' return them. Until the first AcceptChanges each entry still holds its default of Nothing.
    ''' </summary>
    Private m_OrgPO_Detail_ID As Nullable(Of Decimal)
    Private m_OrgPO_ID As Nullable(Of Decimal)
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgVendor_PartNo_TX As String
    Private m_OrgItem_Desc_TX As String
    Private m_OrgWarehouse_ID As Nullable(Of Decimal)
    Private m_OrgQty_NR As Nullable(Of Decimal)
    Private m_OrgCost_NR As Nullable(Of Decimal)
    Private m_OrgComments_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgLocal_PO_Dtl_ID As String
    Private m_OrgCase_Cost_NR As Nullable(Of Decimal)
    Private m_OrgCase_Qty_NR As Nullable(Of Decimal)
    Private m_OrgCase_NR As Nullable(Of Decimal)
    Private m_OrgDiscontinued_YN As String
    Private m_OrgRef_Item_CD As String
    Private m_OrgCategory_Name_Tx As String
    Private m_OrgDept_Name_Tx As String
    Private m_OrgColor_Name_TX As String
    Private m_OrgItemNum As String
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgVendor_Name_TX As String
    Private m_OrgMfg_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Sets no column field itself and leaves initial state to the base LoadNew. PkId therefore
    ''' returns Nothing until a PO_Detail_ID is assigned.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()
    End Sub
    ''' <summary>
    ''' Assigns every argument straight to its field, bypassing the setters. No change notification
    ''' is raised, and strings are stored exactly as passed, including "". LoadNew is not called.
    ''' The baseline and the edit snapshot stay empty until AcceptChanges or BeginEdit runs.
    ''' </summary>
    Public Sub New( _
     nPO_Detail_ID As Nullable(Of Decimal), _
     nPO_ID As Nullable(Of Decimal), _
     nItem_ID As Nullable(Of Decimal), _
     nVendor_PartNo_TX As String, _
     nItem_Desc_TX As String, _
     nWarehouse_ID As Nullable(Of Decimal), _
     nQty_NR As Nullable(Of Decimal), _
     nCost_NR As Nullable(Of Decimal), _
     nComments_TX As String, _
     nCreat_DT As Nullable(Of DateTime), _
     nCreat_BY As String, _
     nMod_DT As Nullable(Of DateTime), _
     nMod_BY As String, _
     nActiv_YN As String, _
     nLocal_PO_Dtl_ID As String, _
     nCase_Cost_NR As Nullable(Of Decimal), _
     nCase_Qty_NR As Nullable(Of Decimal), _
     nCase_NR As Nullable(Of Decimal), _
     nDiscontinued_YN As String, _
     nRef_Item_CD As String, _
     nCategory_Name_Tx As String, _
     nDept_Name_Tx As String, _
     nColor_Name_TX As String, _
     nItemNum As String, _
     nStyle_TX As String, _
     nSize_TX As String, _
     nVendor_Name_TX As String, _
     nMfg_ID As Nullable(Of Decimal))
        m_PO_Detail_ID = nPO_Detail_ID
        m_PO_ID = nPO_ID
        m_Item_ID = nItem_ID
        m_Vendor_PartNo_TX = nVendor_PartNo_TX
        m_Item_Desc_TX = nItem_Desc_TX
        m_Warehouse_ID = nWarehouse_ID
        m_Qty_NR = nQty_NR
        m_Cost_NR = nCost_NR
        m_Comments_TX = nComments_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Local_PO_Dtl_ID = nLocal_PO_Dtl_ID
        m_Case_Cost_NR = nCase_Cost_NR
        m_Case_Qty_NR = nCase_Qty_NR
        m_Case_NR = nCase_NR
        m_Discontinued_YN = nDiscontinued_YN
        m_Ref_Item_CD = nRef_Item_CD
        m_Category_Name_Tx = nCategory_Name_Tx
        m_Dept_Name_Tx = nDept_Name_Tx
        m_Color_Name_TX = nColor_Name_TX
        m_ItemNum = nItemNum
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Mfg_ID = nMfg_ID
    End Sub

    ''' <summary>
    ''' List that owns this line. CancelEdit removes the line from it when m_NewObject is set.
    ''' Declared Friend so code in the same assembly can assign it directly as well as through the
    ''' property.
    ''' </summary>
    Friend m_ParentList As TabletPurchaseOrderDtlCollection
    Public Property ParentList() As TabletPurchaseOrderDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As TabletPurchaseOrderDtlCollection)
            m_ParentList = value
        End Set
    End Property
    ''' <summary>
    ''' Copies each current value into the baseline before calling the base version. After it
    ''' returns, every Original property equals its current property: Qty_NR edited from 5 to 8 and
    ''' then accepted makes OriginalQty_NR 8. It leaves the edit snapshot and m_Editing untouched.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgPO_Detail_ID = m_PO_Detail_ID
        m_OrgPO_ID = m_PO_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgVendor_PartNo_TX = m_Vendor_PartNo_TX
        m_OrgItem_Desc_TX = m_Item_Desc_TX
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgComments_TX = m_Comments_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgLocal_PO_Dtl_ID = m_Local_PO_Dtl_ID
        m_OrgCase_Cost_NR = m_Case_Cost_NR
        m_OrgCase_Qty_NR = m_Case_Qty_NR
        m_OrgCase_NR = m_Case_NR
        m_OrgDiscontinued_YN = m_Discontinued_YN
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgCategory_Name_Tx = m_Category_Name_Tx
        m_OrgDept_Name_Tx = m_Dept_Name_Tx
        m_OrgColor_Name_TX = m_Color_Name_TX
        m_OrgItemNum = m_ItemNum
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgMfg_ID = m_Mfg_ID
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' The snapshot is taken only while m_Editing is False. A second BeginEdit in the same session
    ''' therefore keeps the first snapshot: with Qty_NR 5, BeginEdit, set 7, BeginEdit again, then
    ''' CancelEdit, Qty_NR goes back to 5, not 7.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldPO_Detail_ID = m_PO_Detail_ID
            m_OldPO_ID = m_PO_ID
            m_OldItem_ID = m_Item_ID
            m_OldVendor_PartNo_TX = m_Vendor_PartNo_TX
            m_OldItem_Desc_TX = m_Item_Desc_TX
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldQty_NR = m_Qty_NR
            m_OldCost_NR = m_Cost_NR
            m_OldComments_TX = m_Comments_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldLocal_PO_Dtl_ID = m_Local_PO_Dtl_ID
            m_OldCase_Cost_NR = m_Case_Cost_NR
            m_OldCase_Qty_NR = m_Case_Qty_NR
            m_OldCase_NR = m_Case_NR
            m_OldDiscontinued_YN = m_Discontinued_YN
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldCategory_Name_Tx = m_Category_Name_Tx
            m_OldDept_Name_Tx = m_Dept_Name_Tx
            m_OldColor_Name_TX = m_Color_Name_TX
            m_OldItemNum = m_ItemNum
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldMfg_ID = m_Mfg_ID
        End If
        ' Set after the guarded copy so the check above sees the state from before this call.
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Restores the snapshot by writing the fields directly, so no NotifyPropertyChanged is raised
    ''' for any reverted column. Without a prior BeginEdit the values are left as they are.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If (m_Editing) Then
            m_PO_Detail_ID = m_OldPO_Detail_ID
            m_PO_ID = m_OldPO_ID
            m_Item_ID = m_OldItem_ID
            m_Vendor_PartNo_TX = m_OldVendor_PartNo_TX
            m_Item_Desc_TX = m_OldItem_Desc_TX
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Qty_NR = m_OldQty_NR
            m_Cost_NR = m_OldCost_NR
            m_Comments_TX = m_OldComments_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Local_PO_Dtl_ID = m_OldLocal_PO_Dtl_ID
            m_Case_Cost_NR = m_OldCase_Cost_NR
            m_Case_Qty_NR = m_OldCase_Qty_NR
            m_Case_NR = m_OldCase_NR
            m_Discontinued_YN = m_OldDiscontinued_YN
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Category_Name_Tx = m_OldCategory_Name_Tx
            m_Dept_Name_Tx = m_OldDept_Name_Tx
            m_Color_Name_TX = m_OldColor_Name_TX
            m_ItemNum = m_OldItemNum
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Mfg_ID = m_OldMfg_ID
        End If
        ' Runs whether or not an edit was open. A line with m_NewObject set that belongs to a list
        ' is removed from that list, while m_ParentList itself keeps pointing at the list. Because
        ' `And` evaluates both operands, m_NewObject is read even when there is no parent list.
        If (m_NewObject And m_ParentList IsNot Nothing) Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared last so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub


    ''' <summary>
    ''' Plain storage property that raises no NotifyPropertyChanged when assigned, unlike the column
    ''' properties below.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Value returned by PkId. The setter assigns and notifies in exactly three cases: Nothing to a
    ''' value, a value to Nothing, or a value to a different value. For example, with 12 stored,
    ''' setting 12 does nothing, setting 13 notifies, setting Nothing notifies, and setting Nothing
    ''' again does nothing.
    ''' </summary>
    Public Property PO_Detail_ID() As Nullable(Of Decimal)
        Get
            Return m_PO_Detail_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And (Not m_PO_Detail_ID.HasValue)) Then
                m_PO_Detail_ID = Value
                MyBase.NotifyPropertyChanged("PO_Detail_ID")
            ElseIf (m_PO_Detail_ID.HasValue And (Not Value.HasValue)) Then
                m_PO_Detail_ID = Value
                MyBase.NotifyPropertyChanged("PO_Detail_ID")
            ElseIf (Value.HasValue And m_PO_Detail_ID.HasValue AndAlso (Not Value.Equals(m_PO_Detail_ID))) Then
                m_PO_Detail_ID = Value
                MyBase.NotifyPropertyChanged("PO_Detail_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same three-case rule as PO_Detail_ID. Clearing it to Nothing is treated as a
    ''' change and notifies.
    ''' </summary>
    Public Property PO_ID() As Nullable(Of Decimal)
        Get
            Return m_PO_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And (Not m_PO_ID.HasValue)) Then
                m_PO_ID = Value
                MyBase.NotifyPropertyChanged("PO_ID")
            ElseIf (m_PO_ID.HasValue And (Not Value.HasValue)) Then
                m_PO_ID = Value
                MyBase.NotifyPropertyChanged("PO_ID")
            ElseIf (Value.HasValue And m_PO_ID.HasValue AndAlso (Not Value.Equals(m_PO_ID))) Then
                m_PO_ID = Value
                MyBase.NotifyPropertyChanged("PO_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same three-case rule. Re-assigning the current id raises nothing, but replacing
    ''' it with Nothing notifies.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And (Not m_Item_ID.HasValue)) Then
                m_Item_ID = Value
                MyBase.NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue And (Not Value.HasValue)) Then
                m_Item_ID = Value
                MyBase.NotifyPropertyChanged("Item_ID")
            ElseIf (Value.HasValue And m_Item_ID.HasValue AndAlso (Not Value.Equals(m_Item_ID))) Then
                m_Item_ID = Value
                MyBase.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' String setters treat Nothing and "" as one empty state through String.IsNullOrEmpty, so
    ''' switching between them neither assigns nor notifies. With Nothing stored, setting "" leaves
    ''' Nothing in the field. Two non-empty values are compared with String.Equals, which is ordinal
    ''' and case-sensitive, so changing "ab" to "AB" notifies.
    ''' </summary>
    Public Property Vendor_PartNo_TX() As String
        Get
            Return m_Vendor_PartNo_TX
        End Get
        Set(ByVal Value As String)
            ' `And` evaluates both operands, and that is harmless here because
            ' String.IsNullOrEmpty accepts Nothing.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_PartNo_TX)) Then
                m_Vendor_PartNo_TX = Value
                MyBase.NotifyPropertyChanged("Vendor_PartNo_TX")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Vendor_PartNo_TX)) Then
                m_Vendor_PartNo_TX = Value
                MyBase.NotifyPropertyChanged("Vendor_PartNo_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_PartNo_TX) AndAlso (Not Value.Equals(m_Vendor_PartNo_TX))) Then
                m_Vendor_PartNo_TX = Value
                MyBase.NotifyPropertyChanged("Vendor_PartNo_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Whitespace is not empty to String.IsNullOrEmpty. Replacing Nothing with " " is therefore a
    ''' real change that assigns and notifies, and going from " " to "" clears the field with a
    ''' notification.
    ''' </summary>
    Public Property Item_Desc_TX() As String
        Get
            Return m_Item_Desc_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Desc_TX)) Then
                m_Item_Desc_TX = Value
                MyBase.NotifyPropertyChanged("Item_Desc_TX")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Item_Desc_TX)) Then
                m_Item_Desc_TX = Value
                MyBase.NotifyPropertyChanged("Item_Desc_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Desc_TX) AndAlso (Not Value.Equals(m_Item_Desc_TX))) Then
                m_Item_Desc_TX = Value
                MyBase.NotifyPropertyChanged("Item_Desc_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing and 0 are distinct states. With Nothing stored, setting 0 assigns and notifies,
    ''' because HasValue is True for 0.
    ''' </summary>
    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And (Not m_Warehouse_ID.HasValue)) Then
                m_Warehouse_ID = Value
                MyBase.NotifyPropertyChanged("Warehouse_ID")
            ElseIf (m_Warehouse_ID.HasValue And (Not Value.HasValue)) Then
                m_Warehouse_ID = Value
                MyBase.NotifyPropertyChanged("Warehouse_ID")
            ElseIf (Value.HasValue And m_Warehouse_ID.HasValue AndAlso (Not Value.Equals(m_Warehouse_ID))) Then
                m_Warehouse_ID = Value
                MyBase.NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Equality ignores Decimal scale. Setting 5.00 over a stored 5 raises nothing and keeps 5 in
    ''' the field, while a numerically different quantity such as 6 replaces it. Zero and negative
    ''' values are accepted like any other value.
    ''' </summary>
    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And (Not m_Qty_NR.HasValue)) Then
                m_Qty_NR = Value
                MyBase.NotifyPropertyChanged("Qty_NR")
            ElseIf (m_Qty_NR.HasValue And (Not Value.HasValue)) Then
                m_Qty_NR = Value
                MyBase.NotifyPropertyChanged("Qty_NR")
            ElseIf (Value.HasValue And m_Qty_NR.HasValue AndAlso (Not Value.Equals(m_Qty_NR))) Then
                m_Qty_NR = Value
                MyBase.NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The setter checks only presence and equality, so zero or negative costs pass through
    ''' unchanged. It is not linked to Case_Cost_NR or to any quantity.
    ''' </summary>
    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And (Not m_Cost_NR.HasValue)) Then
                m_Cost_NR = Value
                MyBase.NotifyPropertyChanged("Cost_NR")
            ElseIf (m_Cost_NR.HasValue And (Not Value.HasValue)) Then
                m_Cost_NR = Value
                MyBase.NotifyPropertyChanged("Cost_NR")
            ElseIf (Value.HasValue And m_Cost_NR.HasValue AndAlso (Not Value.Equals(m_Cost_NR))) Then
                m_Cost_NR = Value
                MyBase.NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clearing a comment from "x" to either "" or Nothing goes through the second branch, which
    ''' stores exactly what was passed. The field may therefore end up "" or Nothing, depending on
    ''' the caller.
    ''' </summary>
    Public Property Comments_TX() As String
        Get
            Return m_Comments_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Comments_TX)) Then
                m_Comments_TX = Value
                MyBase.NotifyPropertyChanged("Comments_TX")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Comments_TX)) Then
                m_Comments_TX = Value
                MyBase.NotifyPropertyChanged("Comments_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Comments_TX) AndAlso (Not Value.Equals(m_Comments_TX))) Then
                m_Comments_TX = Value
                MyBase.NotifyPropertyChanged("Comments_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' DateTime equality compares ticks only. Two values with the same ticks but a different Kind,
    ''' such as local and UTC, count as equal, so no assignment or notification happens and the
    ''' stored Kind is kept.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If (Value.HasValue And (Not m_Creat_DT.HasValue)) Then
                m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue And (Not Value.HasValue)) Then
                m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue And m_Creat_DT.HasValue AndAlso (Not Value.Equals(m_Creat_DT))) Then
                m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string rule. LoadDataFromDto routes the transfer object's value through
    ''' here, so a "" arriving over a stored Nothing leaves Nothing in place.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso (Not Value.Equals(m_Creat_BY))) Then
                m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same three-case rule as Creat_DT. No member of this class stamps it
    ''' automatically; it changes only when a caller, loaded data or a clone sets it.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If (Value.HasValue And (Not m_Mod_DT.HasValue)) Then
                m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue And (Not Value.HasValue)) Then
                m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue And m_Mod_DT.HasValue AndAlso (Not Value.Equals(m_Mod_DT))) Then
                m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string rule as Creat_BY, with the same ordinal, case-sensitive comparison
    ''' between two non-empty values.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso (Not Value.Equals(m_Mod_BY))) Then
                m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' No check restricts the value to particular letters, so any non-empty string is stored.
    ''' Changing "y" to "Y" notifies because the comparison is case-sensitive.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso (Not Value.Equals(m_Activ_YN))) Then
                m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' String identifier, separate from the Decimal PO_Detail_ID that PkId returns. It is compared
    ''' as text, so "01" and "1" are different values.
    ''' </summary>
    Public Property Local_PO_Dtl_ID() As String
        Get
            Return m_Local_PO_Dtl_ID
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Local_PO_Dtl_ID)) Then
                m_Local_PO_Dtl_ID = Value
                MyBase.NotifyPropertyChanged("Local_PO_Dtl_ID")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Local_PO_Dtl_ID)) Then
                m_Local_PO_Dtl_ID = Value
                MyBase.NotifyPropertyChanged("Local_PO_Dtl_ID")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Local_PO_Dtl_ID) AndAlso (Not Value.Equals(m_Local_PO_Dtl_ID))) Then
                m_Local_PO_Dtl_ID = Value
                MyBase.NotifyPropertyChanged("Local_PO_Dtl_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored independently. No member of this class derives it from Cost_NR, Case_Qty_NR or
    ''' Case_NR.
    ''' </summary>
    Public Property Case_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Case_Cost_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And (Not m_Case_Cost_NR.HasValue)) Then
                m_Case_Cost_NR = Value
                MyBase.NotifyPropertyChanged("Case_Cost_NR")
            ElseIf (m_Case_Cost_NR.HasValue And (Not Value.HasValue)) Then
                m_Case_Cost_NR = Value
                MyBase.NotifyPropertyChanged("Case_Cost_NR")
            ElseIf (Value.HasValue And m_Case_Cost_NR.HasValue AndAlso (Not Value.Equals(m_Case_Cost_NR))) Then
                m_Case_Cost_NR = Value
                MyBase.NotifyPropertyChanged("Case_Cost_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same three-case nullable rule. Nothing here multiplies or divides it against
    ''' Qty_NR or the other case fields.
    ''' </summary>
    Public Property Case_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Case_Qty_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And (Not m_Case_Qty_NR.HasValue)) Then
                m_Case_Qty_NR = Value
                MyBase.NotifyPropertyChanged("Case_Qty_NR")
            ElseIf (m_Case_Qty_NR.HasValue And (Not Value.HasValue)) Then
                m_Case_Qty_NR = Value
                MyBase.NotifyPropertyChanged("Case_Qty_NR")
            ElseIf (Value.HasValue And m_Case_Qty_NR.HasValue AndAlso (Not Value.Equals(m_Case_Qty_NR))) Then
                m_Case_Qty_NR = Value
                MyBase.NotifyPropertyChanged("Case_Qty_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same three-case nullable rule. 0 counts as a value, so clearing from 0 to
    ''' Nothing notifies.
    ''' </summary>
    Public Property Case_NR() As Nullable(Of Decimal)
        Get
            Return m_Case_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And (Not m_Case_NR.HasValue)) Then
                m_Case_NR = Value
                MyBase.NotifyPropertyChanged("Case_NR")
            ElseIf (m_Case_NR.HasValue And (Not Value.HasValue)) Then
                m_Case_NR = Value
                MyBase.NotifyPropertyChanged("Case_NR")
            ElseIf (Value.HasValue And m_Case_NR.HasValue AndAlso (Not Value.Equals(m_Case_NR))) Then
                m_Case_NR = Value
                MyBase.NotifyPropertyChanged("Case_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Any non-empty text is accepted, as with Activ_YN. The comparison is ordinal, so "N" and "n"
    ''' differ.
    ''' </summary>
    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Discontinued_YN)) Then
                m_Discontinued_YN = Value
                MyBase.NotifyPropertyChanged("Discontinued_YN")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Discontinued_YN)) Then
                m_Discontinued_YN = Value
                MyBase.NotifyPropertyChanged("Discontinued_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Discontinued_YN) AndAlso (Not Value.Equals(m_Discontinued_YN))) Then
                m_Discontinued_YN = Value
                MyBase.NotifyPropertyChanged("Discontinued_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string rule. An empty code and a Nothing code are indistinguishable to the
    ''' setter.
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD)) Then
                m_Ref_Item_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Item_CD)) Then
                m_Ref_Item_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso (Not Value.Equals(m_Ref_Item_CD))) Then
                m_Ref_Item_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This and the department, color, style, size and vendor name properties below use the same
    ''' string rule. They are stored and compared as plain text and looked up against nothing else.
    ''' </summary>
    Public Property Category_Name_Tx() As String
        Get
            Return m_Category_Name_Tx
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category_Name_Tx)) Then
                m_Category_Name_Tx = Value
                MyBase.NotifyPropertyChanged("Category_Name_Tx")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Category_Name_Tx)) Then
                m_Category_Name_Tx = Value
                MyBase.NotifyPropertyChanged("Category_Name_Tx")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_Tx) AndAlso (Not Value.Equals(m_Category_Name_Tx))) Then
                m_Category_Name_Tx = Value
                MyBase.NotifyPropertyChanged("Category_Name_Tx")
            End If
        End Set
    End Property
    Public Property Dept_Name_Tx() As String
        Get
            Return m_Dept_Name_Tx
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_Tx)) Then
                m_Dept_Name_Tx = Value
                MyBase.NotifyPropertyChanged("Dept_Name_Tx")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Dept_Name_Tx)) Then
                m_Dept_Name_Tx = Value
                MyBase.NotifyPropertyChanged("Dept_Name_Tx")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_Tx) AndAlso (Not Value.Equals(m_Dept_Name_Tx))) Then
                m_Dept_Name_Tx = Value
                MyBase.NotifyPropertyChanged("Dept_Name_Tx")
            End If
        End Set
    End Property
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Color_Name_TX)) Then
                m_Color_Name_TX = Value
                MyBase.NotifyPropertyChanged("Color_Name_TX")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Color_Name_TX)) Then
                m_Color_Name_TX = Value
                MyBase.NotifyPropertyChanged("Color_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color_Name_TX) AndAlso (Not Value.Equals(m_Color_Name_TX))) Then
                m_Color_Name_TX = Value
                MyBase.NotifyPropertyChanged("Color_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Held as text, not as a number. "007" and "7" are different values, and switching between
    ''' them notifies.
    ''' </summary>
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemNum)) Then
                m_ItemNum = Value
                MyBase.NotifyPropertyChanged("ItemNum")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_ItemNum)) Then
                m_ItemNum = Value
                MyBase.NotifyPropertyChanged("ItemNum")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemNum) AndAlso (Not Value.Equals(m_ItemNum))) Then
                m_ItemNum = Value
                MyBase.NotifyPropertyChanged("ItemNum")
            End If
        End Set
    End Property
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX)) Then
                m_Style_TX = Value
                MyBase.NotifyPropertyChanged("Style_TX")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Style_TX)) Then
                m_Style_TX = Value
                MyBase.NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso (Not Value.Equals(m_Style_TX))) Then
                m_Style_TX = Value
                MyBase.NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX)) Then
                m_Size_TX = Value
                MyBase.NotifyPropertyChanged("Size_TX")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Size_TX)) Then
                m_Size_TX = Value
                MyBase.NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso (Not Value.Equals(m_Size_TX))) Then
                m_Size_TX = Value
                MyBase.NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = Value
                MyBase.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = Value
                MyBase.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso (Not Value.Equals(m_Vendor_Name_TX))) Then
                m_Vendor_Name_TX = Value
                MyBase.NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same three-case nullable rule as the other Decimal identifiers.
    ''' </summary>
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue And (Not m_Mfg_ID.HasValue)) Then
                m_Mfg_ID = Value
                MyBase.NotifyPropertyChanged("Mfg_ID")
            ElseIf (m_Mfg_ID.HasValue And (Not Value.HasValue)) Then
                m_Mfg_ID = Value
                MyBase.NotifyPropertyChanged("Mfg_ID")
            ElseIf (Value.HasValue And m_Mfg_ID.HasValue AndAlso (Not Value.Equals(m_Mfg_ID))) Then
                m_Mfg_ID = Value
                MyBase.NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read-only view of the baseline from the last AcceptChanges. Comparing it with the matching
    ''' current property shows what has changed since then, for example OriginalQty_NR 5 against
    ''' Qty_NR 8. Before any accept it returns Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalPO_Detail_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgPO_Detail_ID
        End Get
    End Property
    Public ReadOnly Property OriginalPO_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgPO_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_PartNo_TX() As String
        Get
            Return m_OrgVendor_PartNo_TX
        End Get
    End Property
    Public ReadOnly Property OriginalItem_Desc_TX() As String
        Get
            Return m_OrgItem_Desc_TX
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgQty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalComments_TX() As String
        Get
            Return m_OrgComments_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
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
    Public ReadOnly Property OriginalLocal_PO_Dtl_ID() As String
        Get
            Return m_OrgLocal_PO_Dtl_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCase_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCase_Cost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCase_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCase_Qty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCase_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCase_NR
        End Get
    End Property
    Public ReadOnly Property OriginalDiscontinued_YN() As String
        Get
            Return m_OrgDiscontinued_YN
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_Name_Tx() As String
        Get
            Return m_OrgCategory_Name_Tx
        End Get
    End Property
    Public ReadOnly Property OriginalDept_Name_Tx() As String
        Get
            Return m_OrgDept_Name_Tx
        End Get
    End Property
    Public ReadOnly Property OriginalColor_Name_TX() As String
        Get
            Return m_OrgColor_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalItemNum() As String
        Get
            Return m_OrgItemNum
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
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    ''' <summary>
    ''' The boxed nullable comes back as Nothing while PO_Detail_ID is Nothing, for example on a
    ''' line built by the parameterless constructor.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.PO_Detail_ID
        End Get
    End Property
    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values also become the baseline that the
    ''' Original properties report.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoTabletPurchaseOrderDtl)
        LoadDataFromDto(dto, True)
    End Sub
    Public Sub LoadDataFromDto(dto As dtoTabletPurchaseOrderDtl, Accept As Boolean)
        ' Opens the load bracket before any property is set, so every setter notification below
        ' happens inside it.
        Me.StartDataLoad()
        m_Dto = dto
        ' A Nothing dto throws NullReferenceException here, after StartDataLoad has run and before
        ' EndDataLoad is reached.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' Values go through the setters, not the fields, so the change rules apply. Unchanged
        ' values raise nothing, and a "" loaded over a stored Nothing leaves Nothing.
        Me.PO_Detail_ID = dto.PO_Detail_ID
        Me.PO_ID = dto.PO_ID
        Me.Item_ID = dto.Item_ID
        Me.Vendor_PartNo_TX = dto.Vendor_PartNo_TX
        Me.Item_Desc_TX = dto.Item_Desc_TX
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Qty_NR = dto.Qty_NR
        Me.Cost_NR = dto.Cost_NR
        Me.Comments_TX = dto.Comments_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Local_PO_Dtl_ID = dto.Local_PO_Dtl_ID
        Me.Case_Cost_NR = dto.Case_Cost_NR
        Me.Case_Qty_NR = dto.Case_Qty_NR
        Me.Case_NR = dto.Case_NR
        Me.Discontinued_YN = dto.Discontinued_YN
        Me.Ref_Item_CD = dto.Ref_Item_CD
        Me.Category_Name_Tx = dto.Category_Name_Tx
        Me.Dept_Name_Tx = dto.Dept_Name_Tx
        Me.Color_Name_TX = dto.Color_Name_TX
        Me.ItemNum = dto.ItemNum
        Me.Style_TX = dto.Style_TX
        Me.Size_TX = dto.Size_TX
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Mfg_ID = dto.Mfg_ID
        Me.EndDataLoad()
        ' With Accept False the baseline is left alone, so the Original properties still report
        ' the values from before this load.
        If (Accept = True) Then
            AcceptChanges()
        End If
        ' Runs after the optional accept and regardless of Accept, with this object's own columns
        ' already loaded.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new transfer object on every call, stores it in m_Dto and returns that same
    ''' instance. GetChildDtos runs after every column has been copied.
    ''' </summary>
    Public Function GetDto() As dtoTabletPurchaseOrderDtl
        m_Dto = New dtoTabletPurchaseOrderDtl
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Only one flag is set. An inserted object is sent with IsInserted only, even if
        ' HasChanges is also True. An object that is neither inserted nor changed has neither flag
        ' set here.
        If (Me.IsInserted = True) Then
            m_Dto.IsInserted = True
        ElseIf (Me.HasChanges = True) Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, which return the current fields, so the dto carries
        ' current values, never the baseline.
        m_Dto.PO_Detail_ID = Me.PO_Detail_ID
        m_Dto.PO_ID = Me.PO_ID
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Vendor_PartNo_TX = Me.Vendor_PartNo_TX
        m_Dto.Item_Desc_TX = Me.Item_Desc_TX
        m_Dto.Warehouse_ID = Me.Warehouse_ID
        m_Dto.Qty_NR = Me.Qty_NR
        m_Dto.Cost_NR = Me.Cost_NR
        m_Dto.Comments_TX = Me.Comments_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Local_PO_Dtl_ID = Me.Local_PO_Dtl_ID
        m_Dto.Case_Cost_NR = Me.Case_Cost_NR
        m_Dto.Case_Qty_NR = Me.Case_Qty_NR
        m_Dto.Case_NR = Me.Case_NR
        m_Dto.Discontinued_YN = Me.Discontinued_YN
        m_Dto.Ref_Item_CD = Me.Ref_Item_CD
        m_Dto.Category_Name_Tx = Me.Category_Name_Tx
        m_Dto.Dept_Name_Tx = Me.Dept_Name_Tx
        m_Dto.Color_Name_TX = Me.Color_Name_TX
        m_Dto.ItemNum = Me.ItemNum
        m_Dto.Style_TX = Me.Style_TX
        m_Dto.Size_TX = Me.Size_TX
        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        m_Dto.Mfg_ID = Me.Mfg_ID
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' Copies only the current column values. IsDeleted, the baseline, the edit snapshot,
    ''' ParentList and m_Dto are not carried over.
    ''' </summary>
    Public Function GetClone() As TabletPurchaseOrderDtl
        Dim newObj As TabletPurchaseOrderDtl
        ' The parameterless constructor runs LoadNew, so the clone starts as a newly constructed
        ' object rather than a loaded one.
        newObj = New TabletPurchaseOrderDtl()
        ' The clone gets a new GUID but copies PO_Detail_ID below, so it shares PkId with the
        ' source while its DtoGUID differs.
        newObj.DtoGUID = System.Guid.NewGuid()
        ' Each value goes through the clone's setters and raises NotifyPropertyChanged on the
        ' clone for every column that is set. Where the clone's field is still Nothing, a source
        ' "" stays Nothing.
        newObj.PO_Detail_ID = Me.PO_Detail_ID
        newObj.PO_ID = Me.PO_ID
        newObj.Item_ID = Me.Item_ID
        newObj.Vendor_PartNo_TX = Me.Vendor_PartNo_TX
        newObj.Item_Desc_TX = Me.Item_Desc_TX
        newObj.Warehouse_ID = Me.Warehouse_ID
        newObj.Qty_NR = Me.Qty_NR
        newObj.Cost_NR = Me.Cost_NR
        newObj.Comments_TX = Me.Comments_TX
        newObj.Creat_DT = Me.Creat_DT
        newObj.Creat_BY = Me.Creat_BY
        newObj.Mod_DT = Me.Mod_DT
        newObj.Mod_BY = Me.Mod_BY
        newObj.Activ_YN = Me.Activ_YN
        newObj.Local_PO_Dtl_ID = Me.Local_PO_Dtl_ID
        newObj.Case_Cost_NR = Me.Case_Cost_NR
        newObj.Case_Qty_NR = Me.Case_Qty_NR
        newObj.Case_NR = Me.Case_NR
        newObj.Discontinued_YN = Me.Discontinued_YN
        newObj.Ref_Item_CD = Me.Ref_Item_CD
        newObj.Category_Name_Tx = Me.Category_Name_Tx
        newObj.Dept_Name_Tx = Me.Dept_Name_Tx
        newObj.Color_Name_TX = Me.Color_Name_TX
        newObj.ItemNum = Me.ItemNum
        newObj.Style_TX = Me.Style_TX
        newObj.Size_TX = Me.Size_TX
        newObj.Vendor_Name_TX = Me.Vendor_Name_TX
        newObj.Mfg_ID = Me.Mfg_ID
        Return newObj
    End Function

End Class
