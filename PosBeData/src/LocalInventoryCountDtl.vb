Imports System.Data.SqlClient
Imports GalriVik

''' <summary>
''' One line of a stock count. Each field is kept three times: the current value, the Old copy taken
''' at BeginEdit and the Org copy taken at AcceptChanges. A new field needs a place in all three
''' sets, the full constructor, BeginEdit, CancelEdit, AcceptChanges, an Original property and
''' GetClone, or it is lost on undo, accept or clone.
''' </summary>
Public Class LocalInventoryCountDtl
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Current values. The properties, CountDiff, ExtCost, PkId and GetClone read only this set.
    ''' Decimal? and DateTime? fields use Nothing for no value. The string fields can hold either
    ''' Nothing or "", and the setters treat the two alike, while the full constructor and
    ''' CancelEdit store whichever they are given.
    ''' </summary>
    Private m_Inventory_Count_Dtl_ID As Decimal?
    Private m_Inventory_Count_ID As Decimal?
    Private m_Item_ID As Decimal?
    ''' <summary>
    ''' Counted quantity and the first operand of CountDiff, so counting more than the on-hand
    ''' figure gives a positive difference.
    ''' </summary>
    Private m_Qty_NR As Decimal?
    ''' <summary>
    ''' Unit cost used only by ExtCost, where it multiplies CountDiff. It plays no part in CountDiff
    ''' itself.
    ''' </summary>
    Private m_Cost_NR As Decimal?
    Private m_Location_ID As Decimal?
    ''' <summary>
    ''' Creat_DT and Mod_DT are plain stored values. Nothing in this class stamps them when a record
    ''' is created or changed.
    ''' </summary>
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' On-hand figure that CountDiff subtracts from Qty_NR. While it is Nothing, CountDiff and
    ''' ExtCost are both 0 whatever was counted.
    ''' </summary>
    Private m_Current_Inventory_NR As Decimal?
    Private m_Current_Inventory_DT As DateTime?
    Private m_Name_TX As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Color_ID As String
    Private m_Updated_YN As String
    Private m_Mfg_ID As Decimal?
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    Private m_ItemNum As String
    Private m_Ref_Unit_CD As Decimal?
    ''' <summary>
    ''' String ID that PkId returns, held apart from the numeric Inventory_Count_Dtl_ID. Neither is
    ''' ever set from the other in this class.
    ''' </summary>
    Private m_Local_Inventory_Count_Dtl_ID As String
    ''' <summary>
    ''' String counterpart of Inventory_Count_ID. It is stored and copied like every other field and
    ''' is never compared with the numeric ID.
    ''' </summary>
    Private m_Local_Inventory_Count_ID As String

    ''' <summary>
    ''' Snapshot for undo, filled by BeginEdit and copied back by CancelEdit. Every field here needs
    ''' a matching line in both methods, or an edit to it cannot be undone.
    ''' </summary>
    Private m_OldInventory_Count_Dtl_ID As Decimal?
    ''' <summary>
    ''' Each Old field has the same name and type as its current field, so BeginEdit and CancelEdit
    ''' copy pairwise with no conversion. Changing the type of a current field means changing it
    ''' here and in the Org set as well.
    ''' </summary>
    Private m_OldInventory_Count_ID As Decimal?
    Private m_OldItem_ID As Decimal?
    Private m_OldQty_NR As Decimal?
    Private m_OldCost_NR As Decimal?
    Private m_OldLocation_ID As Decimal?
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldCurrent_Inventory_NR As Decimal?
    Private m_OldCurrent_Inventory_DT As DateTime?
    Private m_OldName_TX As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldColor_ID As String
    Private m_OldUpdated_YN As String
    Private m_OldMfg_ID As Decimal?
    Private m_OldVendor_Name_TX As String
    Private m_OldColor_Name_TX As String
    Private m_OldItemNum As String
    Private m_OldRef_Unit_CD As Decimal?
    Private m_OldLocal_Inventory_Count_Dtl_ID As String
    Private m_OldLocal_Inventory_Count_ID As String

    ''' <summary>
    ''' Baseline copied only by AcceptChanges and read through the Original properties. Every field
    ''' here is Nothing until the first AcceptChanges.
    ''' </summary>
    Private m_OrgInventory_Count_Dtl_ID As Decimal?
    ''' <summary>
    ''' Org values are written only in AcceptChanges and read only by the Original properties.
    ''' CancelEdit and GetClone never read or write them.
    ''' </summary>
    Private m_OrgInventory_Count_ID As Decimal?
    Private m_OrgItem_ID As Decimal?
    Private m_OrgQty_NR As Decimal?
    Private m_OrgCost_NR As Decimal?
    Private m_OrgLocation_ID As Decimal?
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgCurrent_Inventory_NR As Decimal?
    Private m_OrgCurrent_Inventory_DT As DateTime?
    Private m_OrgName_TX As String
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgColor_ID As String
    Private m_OrgUpdated_YN As String
    Private m_OrgMfg_ID As Decimal?
    Private m_OrgVendor_Name_TX As String
    Private m_OrgColor_Name_TX As String
    Private m_OrgItemNum As String
    Private m_OrgRef_Unit_CD As Decimal?
    Private m_OrgLocal_Inventory_Count_Dtl_ID As String
    Private m_OrgLocal_Inventory_Count_ID As String


    ''' <summary>
    ''' Sets through the properties, so each value is stored and announced only if it differs from
    ''' what is already there.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' On a record whose two flags are still Nothing, each line takes its setter's first
        ' branch, stores the value and raises one notification. Calling LoadDefaults again once
        ' they hold "N" and "Y" changes nothing and raises none.
        Updated_YN = "N"
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Counted quantity minus on-hand stock. For example, 8 counted against 10 on hand gives -2.
    ''' This returns 0 when either value is Nothing, so a line not yet counted looks the same as one
    ''' that matched exactly.
    ''' </summary>
    Public ReadOnly Property CountDiff As Decimal
        Get
            ' Both values are tested first because the lifted subtraction on two Decimal? values
            ' gives Nothing when either side is Nothing, and that result has no Decimal value to
            ' return.
            If Current_Inventory_NR IsNot Nothing AndAlso Qty_NR IsNot Nothing Then
                ' Each property is read again here. For example, Qty_NR 12 against an on-hand
                ' figure of 10 gives 2, a surplus.
                Return Qty_NR - Current_Inventory_NR
            End If
            ' Reached when the count, the on-hand figure or both are missing.
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Count difference times unit cost. For example, -2 times 3.50 gives -7.00. This returns 0
    ''' when the difference is 0 or the cost is Nothing, so a missing cost reads as no cost impact.
    ''' </summary>
    Public ReadOnly Property ExtCost As Decimal
        Get
            ' CountDiff is worked out twice per read, once for the test and once for the product,
            ' and both times it reads the same two fields.
            If CountDiff <> 0 AndAlso Cost_NR IsNot Nothing Then
                ' For example, Qty_NR 12, on-hand 10 and Cost_NR 2.25 give 2 * 2.25 = 4.50. The
                ' sign follows CountDiff, so a surplus is positive and a shortage is negative.
                Return CountDiff * Cost_NR
            End If
            ' Reached when the difference is 0, either quantity is missing or the cost is missing.
            ' The Cost_NR test keeps the lifted product from being Nothing.
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' GetClone builds its copy through this constructor, so whatever LoadNew sets up is the state
    ''' each clone's setters compare against.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Writes the fields directly, so no change notifications are raised. This constructor does not
    ''' call LoadNew itself, and the Original properties stay Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(
        ByVal nInventory_Count_Dtl_ID As Decimal?,
        ByVal nInventory_Count_ID As Decimal?,
        ByVal nItem_ID As Decimal?,
        ByVal nQty_NR As Decimal?,
        ByVal nCost_NR As Decimal?,
        ByVal nLocation_ID As Decimal?,
        ByVal nCreat_DT As DateTime?,
        ByVal nCreat_BY As String,
        ByVal nMod_DT As DateTime?,
        ByVal nMod_BY As String,
        ByVal nActiv_YN As String,
        ByVal nCurrent_Inventory_NR As Decimal?,
        ByVal nCurrent_Inventory_DT As DateTime?,
        ByVal nName_TX As String,
        ByVal nStyle_TX As String,
        ByVal nSize_TX As String,
        ByVal nColor_ID As String,
        ByVal nUpdated_YN As String,
        ByVal nMfg_ID As Decimal?,
        ByVal nVendor_Name_TX As String,
        ByVal nColor_Name_TX As String,
        ByVal nItemNum As String,
        ByVal nRef_Unit_CD As Decimal?,
        ByVal nLocal_Inventory_Count_Dtl_ID As String,
        ByVal nLocal_Inventory_Count_ID As String
    )
        ' Fields are written as given, including "" strings that a setter would skip over a
        ' Nothing field. Since these assignments come last, Activ_YN and Updated_YN end up with
        ' exactly the passed values, Nothing included.
        m_Inventory_Count_Dtl_ID = nInventory_Count_Dtl_ID
        m_Inventory_Count_ID = nInventory_Count_ID
        m_Item_ID = nItem_ID
        m_Qty_NR = nQty_NR
        m_Cost_NR = nCost_NR
        m_Location_ID = nLocation_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Current_Inventory_NR = nCurrent_Inventory_NR
        m_Current_Inventory_DT = nCurrent_Inventory_DT
        m_Name_TX = nName_TX
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Color_ID = nColor_ID
        m_Updated_YN = nUpdated_YN
        m_Mfg_ID = nMfg_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Color_Name_TX = nColor_Name_TX
        m_ItemNum = nItemNum
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Local_Inventory_Count_Dtl_ID = nLocal_Inventory_Count_Dtl_ID
        m_Local_Inventory_Count_ID = nLocal_Inventory_Count_ID
    End Sub

    ' parent
    Friend m_ParentList As LocalInventoryCountDtlCollection
    ''' <summary>
    ''' The list must not be Nothing, because its DBConn and LocalDBConn are read at once. The
    ''' record takes both connections from the list, so the list should hold them before the record
    ''' is attached.
    ''' </summary>
    Public Property ParentList As LocalInventoryCountDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As LocalInventoryCountDtlCollection)
            ' The field is stored before either connection is read. With a Nothing value, the
            ' field is already cleared by the time reading value.DBConn raises a
            ' NullReferenceException.
            m_ParentList = value
            ' This setter is the only place in the class that hands the list's connections to the
            ' record, through SetDBConn and LocalSetDBConn. Reassigning ParentList replaces both.
            ' If the list takes new connections later, ParentList has to be set again for this
            ' record to receive them.
            SetDBConn(value.DBConn)
            LocalSetDBConn(value.LocalDBConn)
        End Set
    End Property


    ''' <summary>
    ''' The Org fields become the baseline that the Original properties report. The Old fields are
    ''' not touched here, so if the edit is still open, CancelEdit restores the values from
    ''' BeginEdit, not these.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Each current field is copied to its Org twin. Copying the string references is enough
        ' because .NET strings are immutable, and Decimal? and DateTime? are value types copied
        ' outright.
        m_OrgInventory_Count_Dtl_ID = m_Inventory_Count_Dtl_ID
        m_OrgInventory_Count_ID = m_Inventory_Count_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgLocation_ID = m_Location_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgCurrent_Inventory_NR = m_Current_Inventory_NR
        m_OrgCurrent_Inventory_DT = m_Current_Inventory_DT
        m_OrgName_TX = m_Name_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgColor_ID = m_Color_ID
        m_OrgUpdated_YN = m_Updated_YN
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgColor_Name_TX = m_Color_Name_TX
        m_OrgItemNum = m_ItemNum
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgLocal_Inventory_Count_Dtl_ID = m_Local_Inventory_Count_Dtl_ID
        m_OrgLocal_Inventory_Count_ID = m_Local_Inventory_Count_ID
        ' The base accept step runs last, after the new baseline is already in place.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only on the first call. Further BeginEdit calls while editing keep the
    ''' values from before the first one, so CancelEdit returns to the state at the start of the
    ''' edit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' m_Editing guards the snapshot. For example: BeginEdit, set Qty_NR to 8, BeginEdit again,
        ' set it to 6, then CancelEdit. Qty_NR returns to its value before the first BeginEdit,
        ' not to 8.
        If Not m_Editing Then
            m_OldInventory_Count_Dtl_ID = m_Inventory_Count_Dtl_ID
            m_OldInventory_Count_ID = m_Inventory_Count_ID
            m_OldItem_ID = m_Item_ID
            m_OldQty_NR = m_Qty_NR
            m_OldCost_NR = m_Cost_NR
            m_OldLocation_ID = m_Location_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldCurrent_Inventory_NR = m_Current_Inventory_NR
            m_OldCurrent_Inventory_DT = m_Current_Inventory_DT
            m_OldName_TX = m_Name_TX
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldColor_ID = m_Color_ID
            m_OldUpdated_YN = m_Updated_YN
            m_OldMfg_ID = m_Mfg_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldColor_Name_TX = m_Color_Name_TX
            m_OldItemNum = m_ItemNum
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldLocal_Inventory_Count_Dtl_ID = m_Local_Inventory_Count_Dtl_ID
            m_OldLocal_Inventory_Count_ID = m_Local_Inventory_Count_ID
        End If
        ' Set on every call, so a repeated BeginEdit keeps the edit open without touching the
        ' snapshot.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the fields directly, bypassing the setters, so no property change notification is
    ''' raised for the restored values. Without an open edit, nothing is restored.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Fields come back from their Old twins in the same order BeginEdit saved them. Because
        ' the setters are skipped, CountDiff and ExtCost also change silently when Qty_NR,
        ' Current_Inventory_NR or Cost_NR are restored.
        If m_Editing Then
            m_Inventory_Count_Dtl_ID = m_OldInventory_Count_Dtl_ID
            m_Inventory_Count_ID = m_OldInventory_Count_ID
            m_Item_ID = m_OldItem_ID
            m_Qty_NR = m_OldQty_NR
            m_Cost_NR = m_OldCost_NR
            m_Location_ID = m_OldLocation_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Current_Inventory_NR = m_OldCurrent_Inventory_NR
            m_Current_Inventory_DT = m_OldCurrent_Inventory_DT
            m_Name_TX = m_OldName_TX
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Color_ID = m_OldColor_ID
            m_Updated_YN = m_OldUpdated_YN
            m_Mfg_ID = m_OldMfg_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Color_Name_TX = m_OldColor_Name_TX
            m_ItemNum = m_OldItemNum
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Local_Inventory_Count_Dtl_ID = m_OldLocal_Inventory_Count_Dtl_ID
            m_Local_Inventory_Count_ID = m_OldLocal_Inventory_Count_ID
        End If
        ' This runs whether or not an edit was in progress. Cancelling a new record removes it
        ' from its parent list when it has one.
        If m_NewObject Then
            ' Removal goes through the list's own Remove with this record. m_ParentList is not
            ' cleared afterwards, so a removed record still returns that list from ParentList.
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        ' Cleared after any restore and removal, so the next BeginEdit takes a fresh snapshot of
        ' the current values.
        m_Editing = False
    End Sub



Public Property Inventory_Count_Dtl_ID As Decimal?
    Get
        Return m_Inventory_Count_Dtl_ID
    End Get
    Set(ByVal value As Decimal?)
        ' Only a real change is stored and announced: Nothing to a value, a value to Nothing, or
        ' one value to a different one. Setting the same value, or Nothing over Nothing, does
        ' nothing and raises no notification. Decimal equality ignores scale, so 5.0 over 5.00
        ' counts as unchanged and the old scale stays. Every Decimal? and DateTime? property below
        ' follows this pattern.
        If value IsNot Nothing And m_Inventory_Count_Dtl_ID Is Nothing Then
            m_Inventory_Count_Dtl_ID = value
            NotifyPropertyChanged("Inventory_Count_Dtl_ID")
        ElseIf m_Inventory_Count_Dtl_ID IsNot Nothing And value Is Nothing Then
            m_Inventory_Count_Dtl_ID = value
            NotifyPropertyChanged("Inventory_Count_Dtl_ID")
        ElseIf value IsNot Nothing AndAlso m_Inventory_Count_Dtl_ID IsNot Nothing AndAlso Not value.Equals(m_Inventory_Count_Dtl_ID) Then
            m_Inventory_Count_Dtl_ID = value
            NotifyPropertyChanged("Inventory_Count_Dtl_ID")
        End If
    End Set
End Property

''' <summary>
''' Numeric ID of the parent count. Setting it does not touch Local_Inventory_Count_ID or
''' ParentList, so keeping the three consistent is up to the caller.
''' </summary>
Public Property Inventory_Count_ID As Decimal?
    Get
        Return m_Inventory_Count_ID
    End Get
    Set(ByVal value As Decimal?)
        If value IsNot Nothing And m_Inventory_Count_ID Is Nothing Then
            m_Inventory_Count_ID = value
            NotifyPropertyChanged("Inventory_Count_ID")
        ElseIf m_Inventory_Count_ID IsNot Nothing And value Is Nothing Then
            m_Inventory_Count_ID = value
            NotifyPropertyChanged("Inventory_Count_ID")
        ElseIf value IsNot Nothing AndAlso m_Inventory_Count_ID IsNot Nothing AndAlso Not value.Equals(m_Inventory_Count_ID) Then
            m_Inventory_Count_ID = value
            NotifyPropertyChanged("Inventory_Count_ID")
        End If
    End Set
End Property

''' <summary>
''' Stored independently of ItemNum, Name_TX and the other descriptive fields. Changing it does not
''' refresh any of them.
''' </summary>
Public Property Item_ID As Decimal?
    Get
        Return m_Item_ID
    End Get
    Set(ByVal value As Decimal?)
        If value IsNot Nothing And m_Item_ID Is Nothing Then
            m_Item_ID = value
            NotifyPropertyChanged("Item_ID")
        ElseIf m_Item_ID IsNot Nothing And value Is Nothing Then
            m_Item_ID = value
            NotifyPropertyChanged("Item_ID")
        ElseIf value IsNot Nothing AndAlso m_Item_ID IsNot Nothing AndAlso Not value.Equals(m_Item_ID) Then
            m_Item_ID = value
            NotifyPropertyChanged("Item_ID")
        End If
    End Set
End Property

''' <summary>
''' Only "Qty_NR" is announced, though CountDiff and ExtCost both read this field. Anything bound to
''' those computed values learns of the change only by also listening for Qty_NR.
''' </summary>
Public Property Qty_NR As Decimal?
    Get
        Return m_Qty_NR
    End Get
    Set(ByVal value As Decimal?)
        If value IsNot Nothing And m_Qty_NR Is Nothing Then
            m_Qty_NR = value
            NotifyPropertyChanged("Qty_NR")
        ElseIf m_Qty_NR IsNot Nothing And value Is Nothing Then
            m_Qty_NR = value
            NotifyPropertyChanged("Qty_NR")
        ElseIf value IsNot Nothing AndAlso m_Qty_NR IsNot Nothing AndAlso Not value.Equals(m_Qty_NR) Then
            m_Qty_NR = value
            NotifyPropertyChanged("Qty_NR")
        End If
    End Set
End Property

''' <summary>
''' Only "Cost_NR" is announced, although ExtCost changes with it whenever CountDiff is not 0.
''' </summary>
Public Property Cost_NR As Decimal?
    Get
        Return m_Cost_NR
    End Get
    Set(ByVal value As Decimal?)
        If value IsNot Nothing And m_Cost_NR Is Nothing Then
            m_Cost_NR = value
            NotifyPropertyChanged("Cost_NR")
        ElseIf m_Cost_NR IsNot Nothing And value Is Nothing Then
            m_Cost_NR = value
            NotifyPropertyChanged("Cost_NR")
        ElseIf value IsNot Nothing AndAlso m_Cost_NR IsNot Nothing AndAlso Not value.Equals(m_Cost_NR) Then
            m_Cost_NR = value
            NotifyPropertyChanged("Cost_NR")
        End If
    End Set
End Property

Public Property Location_ID As Decimal?
    Get
        Return m_Location_ID
    End Get
    Set(ByVal value As Decimal?)
        If value IsNot Nothing And m_Location_ID Is Nothing Then
            m_Location_ID = value
            NotifyPropertyChanged("Location_ID")
        ElseIf m_Location_ID IsNot Nothing And value Is Nothing Then
            m_Location_ID = value
            NotifyPropertyChanged("Location_ID")
        ElseIf value IsNot Nothing AndAlso m_Location_ID IsNot Nothing AndAlso Not value.Equals(m_Location_ID) Then
            m_Location_ID = value
            NotifyPropertyChanged("Location_ID")
        End If
    End Set
End Property

Public Property Creat_DT As DateTime?
    Get
        Return m_Creat_DT
    End Get
    Set(ByVal value As DateTime?)
        If value IsNot Nothing And m_Creat_DT Is Nothing Then
            m_Creat_DT = value
            NotifyPropertyChanged("Creat_DT")
        ElseIf m_Creat_DT IsNot Nothing And value Is Nothing Then
            m_Creat_DT = value
            NotifyPropertyChanged("Creat_DT")
        ElseIf value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso Not value.Equals(m_Creat_DT) Then
            m_Creat_DT = value
            NotifyPropertyChanged("Creat_DT")
        End If
    End Set
End Property

Public Property Creat_BY As String
    Get
        Return m_Creat_BY
    End Get
    Set(ByVal value As String)
        ' Nothing and an empty string count as the same here, so replacing one with the other does
        ' nothing. A change from text to empty stores the value exactly as given. Other changes
        ' are compared with ordinal, case-sensitive Equals, so "y" over "Y" is a change. Every
        ' String property below follows this pattern.
        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
            m_Creat_BY = value
            NotifyPropertyChanged("Creat_BY")
        ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
            m_Creat_BY = value
            NotifyPropertyChanged("Creat_BY")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not value.Equals(m_Creat_BY) Then
            m_Creat_BY = value
            NotifyPropertyChanged("Creat_BY")
        End If
    End Set
End Property

Public Property Mod_DT As DateTime?
    Get
        Return m_Mod_DT
    End Get
    Set(ByVal value As DateTime?)
        If value IsNot Nothing And m_Mod_DT Is Nothing Then
            m_Mod_DT = value
            NotifyPropertyChanged("Mod_DT")
        ElseIf m_Mod_DT IsNot Nothing And value Is Nothing Then
            m_Mod_DT = value
            NotifyPropertyChanged("Mod_DT")
        ElseIf value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing AndAlso Not value.Equals(m_Mod_DT) Then
            m_Mod_DT = value
            NotifyPropertyChanged("Mod_DT")
        End If
    End Set
End Property

Public Property Mod_BY As String
    Get
        Return m_Mod_BY
    End Get
    Set(ByVal value As String)
        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
            m_Mod_BY = value
            NotifyPropertyChanged("Mod_BY")
        ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
            m_Mod_BY = value
            NotifyPropertyChanged("Mod_BY")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not value.Equals(m_Mod_BY) Then
            m_Mod_BY = value
            NotifyPropertyChanged("Mod_BY")
        End If
    End Set
End Property

Public Property Activ_YN As String
    Get
        Return m_Activ_YN
    End Get
    Set(ByVal value As String)
        ' Any string is accepted. LoadDefaults supplies "Y", and nothing in this class limits the
        ' field to a Y or N value.
        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
            m_Activ_YN = value
            NotifyPropertyChanged("Activ_YN")
        ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
            m_Activ_YN = value
            NotifyPropertyChanged("Activ_YN")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not value.Equals(m_Activ_YN) Then
            m_Activ_YN = value
            NotifyPropertyChanged("Activ_YN")
        End If
    End Set
End Property

''' <summary>
''' Only "Current_Inventory_NR" is announced, though CountDiff and ExtCost depend on this value as
''' the on-hand figure.
''' </summary>
Public Property Current_Inventory_NR As Decimal?
    Get
        Return m_Current_Inventory_NR
    End Get
    Set(ByVal value As Decimal?)
        If value IsNot Nothing And m_Current_Inventory_NR Is Nothing Then
            m_Current_Inventory_NR = value
            NotifyPropertyChanged("Current_Inventory_NR")
        ElseIf m_Current_Inventory_NR IsNot Nothing And value Is Nothing Then
            m_Current_Inventory_NR = value
            NotifyPropertyChanged("Current_Inventory_NR")
        ElseIf value IsNot Nothing AndAlso m_Current_Inventory_NR IsNot Nothing AndAlso Not value.Equals(m_Current_Inventory_NR) Then
            m_Current_Inventory_NR = value
            NotifyPropertyChanged("Current_Inventory_NR")
        End If
    End Set
End Property

''' <summary>
''' Stored independently of Current_Inventory_NR. CountDiff does not look at this date, so the
''' on-hand figure is used however old it is.
''' </summary>
Public Property Current_Inventory_DT As DateTime?
    Get
        Return m_Current_Inventory_DT
    End Get
    Set(ByVal value As DateTime?)
        If value IsNot Nothing And m_Current_Inventory_DT Is Nothing Then
            m_Current_Inventory_DT = value
            NotifyPropertyChanged("Current_Inventory_DT")
        ElseIf m_Current_Inventory_DT IsNot Nothing And value Is Nothing Then
            m_Current_Inventory_DT = value
            NotifyPropertyChanged("Current_Inventory_DT")
        ElseIf value IsNot Nothing AndAlso m_Current_Inventory_DT IsNot Nothing AndAlso Not value.Equals(m_Current_Inventory_DT) Then
            m_Current_Inventory_DT = value
            NotifyPropertyChanged("Current_Inventory_DT")
        End If
    End Set
End Property

Public Property Name_TX As String
    Get
        Return m_Name_TX
    End Get
    Set(ByVal value As String)
        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
            m_Name_TX = value
            NotifyPropertyChanged("Name_TX")
        ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
            m_Name_TX = value
            NotifyPropertyChanged("Name_TX")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not value.Equals(m_Name_TX) Then
            m_Name_TX = value
            NotifyPropertyChanged("Name_TX")
        End If
    End Set
End Property

Public Property Style_TX As String
    Get
        Return m_Style_TX
    End Get
    Set(ByVal value As String)
        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
            m_Style_TX = value
            NotifyPropertyChanged("Style_TX")
        ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
            m_Style_TX = value
            NotifyPropertyChanged("Style_TX")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not value.Equals(m_Style_TX) Then
            m_Style_TX = value
            NotifyPropertyChanged("Style_TX")
        End If
    End Set
End Property

Public Property Size_TX As String
    Get
        Return m_Size_TX
    End Get
    Set(ByVal value As String)
        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
            m_Size_TX = value
            NotifyPropertyChanged("Size_TX")
        ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
            m_Size_TX = value
            NotifyPropertyChanged("Size_TX")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not value.Equals(m_Size_TX) Then
            m_Size_TX = value
            NotifyPropertyChanged("Size_TX")
        End If
    End Set
End Property

Public Property Color_ID As String
    Get
        Return m_Color_ID
    End Get
    Set(ByVal value As String)
        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color_ID) Then
            m_Color_ID = value
            NotifyPropertyChanged("Color_ID")
        ElseIf Not String.IsNullOrEmpty(m_Color_ID) And String.IsNullOrEmpty(value) Then
            m_Color_ID = value
            NotifyPropertyChanged("Color_ID")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not value.Equals(m_Color_ID) Then
            m_Color_ID = value
            NotifyPropertyChanged("Color_ID")
        End If
    End Set
End Property

Public Property Updated_YN As String
    Get
        Return m_Updated_YN
    End Get
    Set(ByVal value As String)
        ' Apart from LoadDefaults supplying "N", the class only stores values passed to the
        ' constructor, set by callers or copied by GetClone.
        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Updated_YN) Then
            m_Updated_YN = value
            NotifyPropertyChanged("Updated_YN")
        ElseIf Not String.IsNullOrEmpty(m_Updated_YN) And String.IsNullOrEmpty(value) Then
            m_Updated_YN = value
            NotifyPropertyChanged("Updated_YN")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not value.Equals(m_Updated_YN) Then
            m_Updated_YN = value
            NotifyPropertyChanged("Updated_YN")
        End If
    End Set
End Property

Public Property Mfg_ID As Decimal?
    Get
        Return m_Mfg_ID
    End Get
    Set(ByVal value As Decimal?)
        If value IsNot Nothing And m_Mfg_ID Is Nothing Then
            m_Mfg_ID = value
            NotifyPropertyChanged("Mfg_ID")
        ElseIf m_Mfg_ID IsNot Nothing And value Is Nothing Then
            m_Mfg_ID = value
            NotifyPropertyChanged("Mfg_ID")
        ElseIf value IsNot Nothing AndAlso m_Mfg_ID IsNot Nothing AndAlso Not value.Equals(m_Mfg_ID) Then
            m_Mfg_ID = value
            NotifyPropertyChanged("Mfg_ID")
        End If
    End Set
End Property

Public Property Vendor_Name_TX As String
    Get
        Return m_Vendor_Name_TX
    End Get
    Set(ByVal value As String)
        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
            m_Vendor_Name_TX = value
            NotifyPropertyChanged("Vendor_Name_TX")
        ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
            m_Vendor_Name_TX = value
            NotifyPropertyChanged("Vendor_Name_TX")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not value.Equals(m_Vendor_Name_TX) Then
            m_Vendor_Name_TX = value
            NotifyPropertyChanged("Vendor_Name_TX")
        End If
    End Set
End Property

Public Property Color_Name_TX As String
    Get
        Return m_Color_Name_TX
    End Get
    Set(ByVal value As String)
        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color_Name_TX) Then
            m_Color_Name_TX = value
            NotifyPropertyChanged("Color_Name_TX")
        ElseIf Not String.IsNullOrEmpty(m_Color_Name_TX) And String.IsNullOrEmpty(value) Then
            m_Color_Name_TX = value
            NotifyPropertyChanged("Color_Name_TX")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not value.Equals(m_Color_Name_TX) Then
            m_Color_Name_TX = value
            NotifyPropertyChanged("Color_Name_TX")
        End If
    End Set
End Property

Public Property ItemNum As String
    Get
        Return m_ItemNum
    End Get
    Set(ByVal value As String)
        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ItemNum) Then
            m_ItemNum = value
            NotifyPropertyChanged("ItemNum")
        ElseIf Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(value) Then
            m_ItemNum = value
            NotifyPropertyChanged("ItemNum")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not value.Equals(m_ItemNum) Then
            m_ItemNum = value
            NotifyPropertyChanged("ItemNum")
        End If
    End Set
End Property

Public Property Ref_Unit_CD As Decimal?
    Get
        Return m_Ref_Unit_CD
    End Get
    Set(ByVal value As Decimal?)
        If value IsNot Nothing And m_Ref_Unit_CD Is Nothing Then
            m_Ref_Unit_CD = value
            NotifyPropertyChanged("Ref_Unit_CD")
        ElseIf m_Ref_Unit_CD IsNot Nothing And value Is Nothing Then
            m_Ref_Unit_CD = value
            NotifyPropertyChanged("Ref_Unit_CD")
        ElseIf value IsNot Nothing AndAlso m_Ref_Unit_CD IsNot Nothing AndAlso Not value.Equals(m_Ref_Unit_CD) Then
            m_Ref_Unit_CD = value
            NotifyPropertyChanged("Ref_Unit_CD")
        End If
    End Set
End Property

''' <summary>
''' Setting this also changes PkId, yet only "Local_Inventory_Count_Dtl_ID" is announced.
''' </summary>
Public Property Local_Inventory_Count_Dtl_ID As String
    Get
        Return m_Local_Inventory_Count_Dtl_ID
    End Get
    Set(ByVal value As String)
        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Local_Inventory_Count_Dtl_ID) Then
            m_Local_Inventory_Count_Dtl_ID = value
            NotifyPropertyChanged("Local_Inventory_Count_Dtl_ID")
        ElseIf Not String.IsNullOrEmpty(m_Local_Inventory_Count_Dtl_ID) And String.IsNullOrEmpty(value) Then
            m_Local_Inventory_Count_Dtl_ID = value
            NotifyPropertyChanged("Local_Inventory_Count_Dtl_ID")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not value.Equals(m_Local_Inventory_Count_Dtl_ID) Then
            m_Local_Inventory_Count_Dtl_ID = value
            NotifyPropertyChanged("Local_Inventory_Count_Dtl_ID")
        End If
    End Set
End Property

Public Property Local_Inventory_Count_ID As String
    Get
        Return m_Local_Inventory_Count_ID
    End Get
    Set(ByVal value As String)
        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Local_Inventory_Count_ID) Then
            m_Local_Inventory_Count_ID = value
            NotifyPropertyChanged("Local_Inventory_Count_ID")
        ElseIf Not String.IsNullOrEmpty(m_Local_Inventory_Count_ID) And String.IsNullOrEmpty(value) Then
            m_Local_Inventory_Count_ID = value
            NotifyPropertyChanged("Local_Inventory_Count_ID")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not value.Equals(m_Local_Inventory_Count_ID) Then
            m_Local_Inventory_Count_ID = value
            NotifyPropertyChanged("Local_Inventory_Count_ID")
        End If
    End Set
End Property

''' <summary>
''' Returns the value at the last AcceptChanges. For example, accept with Inventory_Count_Dtl_ID 40
''' and then set it to 41: this still returns 40 until the next AcceptChanges, and CancelEdit does
''' not change it.
''' </summary>
Public ReadOnly Property OriginalInventory_Count_Dtl_ID As Decimal?
    Get
        Return m_OrgInventory_Count_Dtl_ID
    End Get
End Property

Public ReadOnly Property OriginalInventory_Count_ID As Decimal?
    Get
        Return m_OrgInventory_Count_ID
    End Get
End Property

Public ReadOnly Property OriginalItem_ID As Decimal?
    Get
        Return m_OrgItem_ID
    End Get
End Property

''' <summary>
''' Set against Qty_NR, this shows how the count moved since the last accept, for example 10
''' accepted and 8 now. Subtracting the two needs the same Nothing checks that CountDiff makes.
''' </summary>
Public ReadOnly Property OriginalQty_NR As Decimal?
    Get
        Return m_OrgQty_NR
    End Get
End Property

Public ReadOnly Property OriginalCost_NR As Decimal?
    Get
        Return m_OrgCost_NR
    End Get
End Property

Public ReadOnly Property OriginalLocation_ID As Decimal?
    Get
        Return m_OrgLocation_ID
    End Get
End Property

Public ReadOnly Property OriginalCreat_DT As DateTime?
    Get
        Return m_OrgCreat_DT
    End Get
End Property

Public ReadOnly Property OriginalCreat_BY As String
    Get
        Return m_OrgCreat_BY
    End Get
End Property

Public ReadOnly Property OriginalMod_DT As DateTime?
    Get
        Return m_OrgMod_DT
    End Get
End Property

Public ReadOnly Property OriginalMod_BY As String
    Get
        Return m_OrgMod_BY
    End Get
End Property

Public ReadOnly Property OriginalActiv_YN As String
    Get
        Return m_OrgActiv_YN
    End Get
End Property

Public ReadOnly Property OriginalCurrent_Inventory_NR As Decimal?
    Get
        Return m_OrgCurrent_Inventory_NR
    End Get
End Property

Public ReadOnly Property OriginalCurrent_Inventory_DT As DateTime?
    Get
        Return m_OrgCurrent_Inventory_DT
    End Get
End Property

Public ReadOnly Property OriginalName_TX As String
    Get
        Return m_OrgName_TX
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

Public ReadOnly Property OriginalColor_ID As String
    Get
        Return m_OrgColor_ID
    End Get
End Property

Public ReadOnly Property OriginalUpdated_YN As String
    Get
        Return m_OrgUpdated_YN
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

Public ReadOnly Property OriginalColor_Name_TX As String
    Get
        Return m_OrgColor_Name_TX
    End Get
End Property

Public ReadOnly Property OriginalItemNum As String
    Get
        Return m_OrgItemNum
    End Get
End Property

Public ReadOnly Property OriginalRef_Unit_CD As Decimal?
    Get
        Return m_OrgRef_Unit_CD
    End Get
End Property

Public ReadOnly Property OriginalLocal_Inventory_Count_Dtl_ID As String
    Get
        Return m_OrgLocal_Inventory_Count_Dtl_ID
    End Get
End Property

Public ReadOnly Property OriginalLocal_Inventory_Count_ID As String
    Get
        Return m_OrgLocal_Inventory_Count_ID
    End Get
End Property

''' <summary>
''' The key is the local string ID, not Inventory_Count_Dtl_ID, so it is Nothing until
''' Local_Inventory_Count_Dtl_ID is set.
''' </summary>
Public Overrides ReadOnly Property PkId As Object
    Get
        ' Reads through the property rather than the field, so it returns exactly what a caller
        ' sees on Local_Inventory_Count_Dtl_ID, "" included.
        Return Local_Inventory_Count_Dtl_ID
    End Get
End Property

''' <summary>
''' Copies through the setters onto a fresh record, so only the current values carry over. The Old
''' and Org fields, ParentList and its connections are not copied. A source value of "" leaves the
''' clone's field as it was after New, because the string setters treat "" like Nothing.
''' </summary>
Public Function GetClone() As LocalInventoryCountDtl
    ' The initializers run in the listed order after New() returns, each through its setter. A
    ' Nothing source value still clears a field that New left non-Nothing, because the setters
    ' count that as a real change. CountDiff and ExtCost need no copying, since they are
    ' recomputed from the copied Qty_NR, Current_Inventory_NR and Cost_NR.
    Return New LocalInventoryCountDtl() With {
        .Inventory_Count_Dtl_ID = Inventory_Count_Dtl_ID,
        .Inventory_Count_ID = Inventory_Count_ID,
        .Item_ID = Item_ID,
        .Qty_NR = Qty_NR,
        .Cost_NR = Cost_NR,
        .Location_ID = Location_ID,
        .Creat_DT = Creat_DT,
        .Creat_BY = Creat_BY,
        .Mod_DT = Mod_DT,
        .Mod_BY = Mod_BY,
        .Activ_YN = Activ_YN,
        .Current_Inventory_NR = Current_Inventory_NR,
        .Current_Inventory_DT = Current_Inventory_DT,
        .Name_TX = Name_TX,
        .Style_TX = Style_TX,
        .Size_TX = Size_TX,
        .Color_ID = Color_ID,
        .Updated_YN = Updated_YN,
        .Mfg_ID = Mfg_ID,
        .Vendor_Name_TX = Vendor_Name_TX,
        .Color_Name_TX = Color_Name_TX,
        .ItemNum = ItemNum,
        .Ref_Unit_CD = Ref_Unit_CD,
        .Local_Inventory_Count_Dtl_ID = Local_Inventory_Count_Dtl_ID,
        .Local_Inventory_Count_ID = Local_Inventory_Count_ID
    }
End Function
End Class
