' Holds one received inventory line that can still be invoiced to a vendor, as a bindable business
' object with change tracking. Each data value lives in three fields. The first is the current
' value behind a property whose setter raises NotifyPropertyChanged only on a real change. The
' second is an edit snapshot taken by BeginEdit and restored by CancelEdit. The third is a
' baseline taken by AcceptChanges and read through the Original* properties. Data arrives through
' the long constructor or through LoadDataFromDto, and leaves through GetDto or GetClone, while
' ExtCost derives a line total from the available quantity and unit cost.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class OpenVendorInvoiceItem
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Stores "Y" through the Activ_YN setter rather than the field, so a change notification is
    ''' raised unless the value is already "Y".
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Plain flag with no notification. It is not part of the edit snapshot, the baseline, GetDto
    ''' or GetClone, so it does not survive a rebuild from a transfer object or a clone.
    ''' </summary>
    Private m_Selected As Boolean = False
    Public Property Selected() As Boolean
        Get
            Return m_Selected
        End Get
        Set(ByVal value As Boolean)
            m_Selected = value
        End Set
    End Property

    ''' <summary>
    ''' Computed on each read from AvailableInvoiceQty times Cost_NR. For example, 4 units at 2.50
    ''' give 10.00. When either factor is Nothing the result is 0 rather than Nothing, so sums over
    ''' many lines need no null checks. A product beyond the Decimal range throws OverflowException.
    ''' </summary>
    Public ReadOnly Property ExtCost() As Decimal
        Get
            If Me.AvailableInvoiceQty IsNot Nothing AndAlso Me.Cost_NR IsNot Nothing Then
                ' Both operands were checked just above, so the lifted nullable product is
                ' non-null and .Value cannot throw.
                Return (Me.AvailableInvoiceQty * Me.Cost_NR).Value
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Default construction goes through the base LoadNew path, unlike the long constructor below,
    ''' which sets fields only.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns every backing field directly from the arguments, so no setter runs and no
    ''' NotifyPropertyChanged is raised. LoadNew is not called. The Old and Org fields stay Nothing,
    ''' so every Original* property reads Nothing until AcceptChanges is called. DtoGUID and
    ''' ParentList are not set here.
    ''' </summary>
    Public Sub New(nInventory_Receive_Dtl_ID As Decimal?, nPO_Dtl_ID As Decimal?, nQty_NR As Decimal?, nCost_NR As Decimal?, nLocation_ID As Decimal?, nCreat_DT As DateTime?, nCreat_BY As String, nMod_DT As DateTime?, nMod_BY As String, nActiv_YN As String, nInventory_Receive_ID As Decimal?, nItem_ID As Decimal?, nVendor_ID As Decimal?, nRef_Receive_Sts_CD As String, nAvailableInvoiceQty As Decimal?, nStyle_TX As String, nSize_TX As String, nMfg_ID As Decimal?, nColor_ID As Decimal?, nVendor_Name_TX As String, nColor_Name_TX As String, nItemNum As String, nRef_Unit_CD As Decimal?, nName_TX As String, nPO_No_TX As String, nInventory_Receive_DT As DateTime?)
        m_Inventory_Receive_Dtl_ID = nInventory_Receive_Dtl_ID
        m_PO_Dtl_ID = nPO_Dtl_ID
        m_Qty_NR = nQty_NR
        m_Cost_NR = nCost_NR
        m_Location_ID = nLocation_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Inventory_Receive_ID = nInventory_Receive_ID
        m_Item_ID = nItem_ID
        m_Vendor_ID = nVendor_ID
        m_Ref_Receive_Sts_CD = nRef_Receive_Sts_CD
        m_AvailableInvoiceQty = nAvailableInvoiceQty
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Mfg_ID = nMfg_ID
        m_Color_ID = nColor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Color_Name_TX = nColor_Name_TX
        m_ItemNum = nItemNum
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Name_TX = nName_TX
        m_PO_No_TX = nPO_No_TX
        m_Inventory_Receive_DT = nInventory_Receive_DT
    End Sub

    ''' <summary>
    ''' Friend so collection code in the same assembly can set the back-reference directly.
    ''' CancelEdit uses it to take a cancelled new row out of its list. GetClone does not copy it.
    ''' </summary>
    Friend m_ParentList As OpenVendorInvoiceItemCollection
    Public Property ParentList() As OpenVendorInvoiceItemCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As OpenVendorInvoiceItemCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies each current value into its Org field, making it the baseline read by the Original*
    ''' properties, then hands on to the base class. Example: Qty_NR loaded as 5 and changed to 8;
    ''' after this call both Qty_NR and OriginalQty_NR read 8. A field added to the class must be
    ''' copied here too, or its Original value will not follow.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgInventory_Receive_Dtl_ID = m_Inventory_Receive_Dtl_ID
        m_OrgPO_Dtl_ID = m_PO_Dtl_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgLocation_ID = m_Location_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgInventory_Receive_ID = m_Inventory_Receive_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
        m_OrgAvailableInvoiceQty = m_AvailableInvoiceQty
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgColor_ID = m_Color_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgColor_Name_TX = m_Color_Name_TX
        m_OrgItemNum = m_ItemNum
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgName_TX = m_Name_TX
        m_OrgPO_No_TX = m_PO_No_TX
        m_OrgInventory_Receive_DT = m_Inventory_Receive_DT
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is open, so repeated calls keep the first one.
    ''' Example: Qty_NR is 5, BeginEdit, set to 7, BeginEdit again, CancelEdit restores 5, not 7.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldInventory_Receive_Dtl_ID = m_Inventory_Receive_Dtl_ID
            m_OldPO_Dtl_ID = m_PO_Dtl_ID
            m_OldQty_NR = m_Qty_NR
            m_OldCost_NR = m_Cost_NR
            m_OldLocation_ID = m_Location_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldInventory_Receive_ID = m_Inventory_Receive_ID
            m_OldItem_ID = m_Item_ID
            m_OldVendor_ID = m_Vendor_ID
            m_OldRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
            m_OldAvailableInvoiceQty = m_AvailableInvoiceQty
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldMfg_ID = m_Mfg_ID
            m_OldColor_ID = m_Color_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldColor_Name_TX = m_Color_Name_TX
            m_OldItemNum = m_ItemNum
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldName_TX = m_Name_TX
            m_OldPO_No_TX = m_PO_No_TX
            m_OldInventory_Receive_DT = m_Inventory_Receive_DT
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot into the backing fields, bypassing the setters, so bound listeners get
    ''' no property-changed notification for the restored values. The restore runs only while an
    ''' edit is open; otherwise the fields keep their current values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_Inventory_Receive_Dtl_ID = m_OldInventory_Receive_Dtl_ID
            m_PO_Dtl_ID = m_OldPO_Dtl_ID
            m_Qty_NR = m_OldQty_NR
            m_Cost_NR = m_OldCost_NR
            m_Location_ID = m_OldLocation_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Inventory_Receive_ID = m_OldInventory_Receive_ID
            m_Item_ID = m_OldItem_ID
            m_Vendor_ID = m_OldVendor_ID
            m_Ref_Receive_Sts_CD = m_OldRef_Receive_Sts_CD
            m_AvailableInvoiceQty = m_OldAvailableInvoiceQty
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Mfg_ID = m_OldMfg_ID
            m_Color_ID = m_OldColor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Color_Name_TX = m_OldColor_Name_TX
            m_ItemNum = m_OldItemNum
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Name_TX = m_OldName_TX
            m_PO_No_TX = m_OldPO_No_TX
            m_Inventory_Receive_DT = m_OldInventory_Receive_DT
        End If
        ' This check does not depend on m_Editing. An object still flagged new that has a parent
        ' list is removed from that list on any CancelEdit call.
        If m_NewObject = True AndAlso m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Closes the edit so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' LoadDataFromDto sets it from the incoming dto and GetDto writes it into the outgoing one, so
    ''' it is carried through a round trip. It raises no notification and has no snapshot or
    ''' baseline copy.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The field triple repeats for every data property below. The first field holds the current
    ''' value, Old holds the copy taken by BeginEdit for CancelEdit, and Org holds the copy taken by
    ''' AcceptChanges for the matching Original* property. This value also serves as PkId.
    ''' </summary>
    Private m_Inventory_Receive_Dtl_ID As Decimal?
    Private m_OldInventory_Receive_Dtl_ID As Decimal?
    Private m_OrgInventory_Receive_Dtl_ID As Decimal?
    Public Property Inventory_Receive_Dtl_ID() As Decimal?
        Get
            ' Returns Nothing or the unwrapped value widened back to Decimal?, which is the same
            ' result as returning the field itself.
            If m_Inventory_Receive_Dtl_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Inventory_Receive_Dtl_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' The three branches cover null to value, value to null, and value to a different
            ' value. Assigning an equal value, or Nothing over Nothing, touches nothing and raises
            ' no event. Example: stored 12; setting 12 does nothing, and setting 13 stores it and
            ' notifies once. Changing this value changes the key reported by PkId.
            If value IsNot Nothing AndAlso m_Inventory_Receive_Dtl_ID Is Nothing Then
                m_Inventory_Receive_Dtl_ID = value
                NotifyPropertyChanged("Inventory_Receive_Dtl_ID")
            ElseIf m_Inventory_Receive_Dtl_ID IsNot Nothing AndAlso value Is Nothing Then
                m_Inventory_Receive_Dtl_ID = value
                NotifyPropertyChanged("Inventory_Receive_Dtl_ID")
            ElseIf value IsNot Nothing AndAlso m_Inventory_Receive_Dtl_ID IsNot Nothing AndAlso value.Equals(m_Inventory_Receive_Dtl_ID) = False Then
                m_Inventory_Receive_Dtl_ID = value
                NotifyPropertyChanged("Inventory_Receive_Dtl_ID")
            End If
        End Set
    End Property

    Private m_PO_Dtl_ID As Decimal?
    Private m_OldPO_Dtl_ID As Decimal?
    Private m_OrgPO_Dtl_ID As Decimal?
    Public Property PO_Dtl_ID() As Decimal?
        Get
            If m_PO_Dtl_ID Is Nothing Then
                Return Nothing
            Else
                Return m_PO_Dtl_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Uses the same three-branch change test as every other nullable setter. The value is
            ' only stored and passed on, with no range or existence check.
            If value IsNot Nothing AndAlso m_PO_Dtl_ID Is Nothing Then
                m_PO_Dtl_ID = value
                NotifyPropertyChanged("PO_Dtl_ID")
            ElseIf m_PO_Dtl_ID IsNot Nothing AndAlso value Is Nothing Then
                m_PO_Dtl_ID = value
                NotifyPropertyChanged("PO_Dtl_ID")
            ElseIf value IsNot Nothing AndAlso m_PO_Dtl_ID IsNot Nothing AndAlso value.Equals(m_PO_Dtl_ID) = False Then
                m_PO_Dtl_ID = value
                NotifyPropertyChanged("PO_Dtl_ID")
            End If
        End Set
    End Property

    Private m_Qty_NR As Decimal?
    Private m_OldQty_NR As Decimal?
    Private m_OrgQty_NR As Decimal?
    Public Property Qty_NR() As Decimal?
        Get
            If m_Qty_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Qty_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Any quantity is accepted here, including zero or negative values, because the setter
            ' applies no range check.
            If value IsNot Nothing AndAlso m_Qty_NR Is Nothing Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR IsNot Nothing AndAlso value Is Nothing Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf value IsNot Nothing AndAlso m_Qty_NR IsNot Nothing AndAlso value.Equals(m_Qty_NR) = False Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property

    Private m_Cost_NR As Decimal?
    Private m_OldCost_NR As Decimal?
    Private m_OrgCost_NR As Decimal?
    Public Property Cost_NR() As Decimal?
        Get
            If m_Cost_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Cost_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Cost_NR is a factor of ExtCost, but ExtCost is computed on read. A change here
            ' raises a notification named Cost_NR only, and none for ExtCost.
            If value IsNot Nothing AndAlso m_Cost_NR Is Nothing Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf m_Cost_NR IsNot Nothing AndAlso value Is Nothing Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf value IsNot Nothing AndAlso m_Cost_NR IsNot Nothing AndAlso value.Equals(m_Cost_NR) = False Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property

    Private m_Location_ID As Decimal?
    Private m_OldLocation_ID As Decimal?
    Private m_OrgLocation_ID As Decimal?
    Public Property Location_ID() As Decimal?
        Get
            If m_Location_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Location_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value IsNot Nothing AndAlso m_Location_ID Is Nothing Then
                m_Location_ID = value
                NotifyPropertyChanged("Location_ID")
            ElseIf m_Location_ID IsNot Nothing AndAlso value Is Nothing Then
                m_Location_ID = value
                NotifyPropertyChanged("Location_ID")
            ElseIf value IsNot Nothing AndAlso m_Location_ID IsNot Nothing AndAlso value.Equals(m_Location_ID) = False Then
                m_Location_ID = value
                NotifyPropertyChanged("Location_ID")
            End If
        End Set
    End Property

    Private m_Creat_DT As DateTime?
    Private m_OldCreat_DT As DateTime?
    Private m_OrgCreat_DT As DateTime?
    Public Property Creat_DT() As DateTime?
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As DateTime?)
            ' DateTime equality compares ticks and ignores Kind. Two values that differ only in
            ' Kind count as equal, so the stored one is kept.
            If value IsNot Nothing AndAlso m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing AndAlso value Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso value.Equals(m_Creat_DT) = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Private m_Creat_BY As String
    Private m_OldCreat_BY As String
    Private m_OrgCreat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' String setters treat Nothing and the empty string as the same empty state. Switching
            ' between them matches no branch, so the stored value is kept and no event fires.
            ' Example: stored Nothing, set "" leaves Nothing; stored "abc", set "" stores "" and
            ' notifies.
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) AndAlso String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso value.Equals(m_Creat_BY) = False Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Private m_Mod_DT As DateTime?
    Private m_OldMod_DT As DateTime?
    Private m_OrgMod_DT As DateTime?
    Public Property Mod_DT() As DateTime?
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As DateTime?)
            ' Follows the same pattern as Creat_DT. Nothing and the timestamp are both accepted,
            ' and a value with equal ticks is ignored.
            If value IsNot Nothing AndAlso m_Mod_DT Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing AndAlso value Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing AndAlso value.Equals(m_Mod_DT) = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Private m_Mod_BY As String
    Private m_OldMod_BY As String
    Private m_OrgMod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            ' Follows the same empty-state rule as Creat_BY, so clearing to "" from a non-empty
            ' value notifies but clearing from Nothing does not.
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) AndAlso String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso value.Equals(m_Mod_BY) = False Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Private m_Activ_YN As String
    Private m_OldActiv_YN As String
    Private m_OrgActiv_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' LoadDefaults writes "Y" through this setter. Any non-empty string is stored as
            ' given, with no check of its content.
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) AndAlso String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso value.Equals(m_Activ_YN) = False Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Private m_Inventory_Receive_ID As Decimal?
    Private m_OldInventory_Receive_ID As Decimal?
    Private m_OrgInventory_Receive_ID As Decimal?
    Public Property Inventory_Receive_ID() As Decimal?
        Get
            If m_Inventory_Receive_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Inventory_Receive_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Follows the same three-branch nullable pattern. The value is copied unchanged by
            ' GetDto and GetClone.
            If value IsNot Nothing AndAlso m_Inventory_Receive_ID Is Nothing Then
                m_Inventory_Receive_ID = value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf m_Inventory_Receive_ID IsNot Nothing AndAlso value Is Nothing Then
                m_Inventory_Receive_ID = value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf value IsNot Nothing AndAlso m_Inventory_Receive_ID IsNot Nothing AndAlso value.Equals(m_Inventory_Receive_ID) = False Then
                m_Inventory_Receive_ID = value
                NotifyPropertyChanged("Inventory_Receive_ID")
            End If
        End Set
    End Property

    Private m_Item_ID As Decimal?
    Private m_OldItem_ID As Decimal?
    Private m_OrgItem_ID As Decimal?
    Public Property Item_ID() As Decimal?
        Get
            If m_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Follows the same three-branch nullable pattern, with a notification named Item_ID
            ' only on a real change.
            If value IsNot Nothing AndAlso m_Item_ID Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID IsNot Nothing AndAlso value Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value IsNot Nothing AndAlso m_Item_ID IsNot Nothing AndAlso value.Equals(m_Item_ID) = False Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Private m_Vendor_ID As Decimal?
    Private m_OldVendor_ID As Decimal?
    Private m_OrgVendor_ID As Decimal?
    Public Property Vendor_ID() As Decimal?
        Get
            If m_Vendor_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Vendor_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Follows the same three-branch nullable pattern. It is stored independently of
            ' Vendor_Name_TX, and neither setter updates the other.
            If value IsNot Nothing AndAlso m_Vendor_ID Is Nothing Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID IsNot Nothing AndAlso value Is Nothing Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf value IsNot Nothing AndAlso m_Vendor_ID IsNot Nothing AndAlso value.Equals(m_Vendor_ID) = False Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    Private m_Ref_Receive_Sts_CD As String
    Private m_OldRef_Receive_Sts_CD As String
    Private m_OrgRef_Receive_Sts_CD As String
    Public Property Ref_Receive_Sts_CD() As String
        Get
            Return m_Ref_Receive_Sts_CD
        End Get
        Set(ByVal value As String)
            ' Follows the same empty-state and case-sensitive rules as the other string setters.
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) Then
                m_Ref_Receive_Sts_CD = value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) AndAlso String.IsNullOrEmpty(value) Then
                m_Ref_Receive_Sts_CD = value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) AndAlso value.Equals(m_Ref_Receive_Sts_CD) = False Then
                m_Ref_Receive_Sts_CD = value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            End If
        End Set
    End Property

    Private m_AvailableInvoiceQty As Decimal?
    Private m_OldAvailableInvoiceQty As Decimal?
    Private m_OrgAvailableInvoiceQty As Decimal?
    Public Property AvailableInvoiceQty() As Decimal?
        Get
            If m_AvailableInvoiceQty Is Nothing Then
                Return Nothing
            Else
                Return m_AvailableInvoiceQty.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' This is the other factor of ExtCost. Setting it to Nothing makes ExtCost read 0, yet
            ' only an AvailableInvoiceQty notification is raised.
            If value IsNot Nothing AndAlso m_AvailableInvoiceQty Is Nothing Then
                m_AvailableInvoiceQty = value
                NotifyPropertyChanged("AvailableInvoiceQty")
            ElseIf m_AvailableInvoiceQty IsNot Nothing AndAlso value Is Nothing Then
                m_AvailableInvoiceQty = value
                NotifyPropertyChanged("AvailableInvoiceQty")
            ElseIf value IsNot Nothing AndAlso m_AvailableInvoiceQty IsNot Nothing AndAlso value.Equals(m_AvailableInvoiceQty) = False Then
                m_AvailableInvoiceQty = value
                NotifyPropertyChanged("AvailableInvoiceQty")
            End If
        End Set
    End Property

    Private m_Style_TX As String
    Private m_OldStyle_TX As String
    Private m_OrgStyle_TX As String
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            ' Follows the same string change test, so trailing spaces or case differences count as
            ' a new value.
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) AndAlso String.IsNullOrEmpty(value) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso value.Equals(m_Style_TX) = False Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    Private m_Size_TX As String
    Private m_OldSize_TX As String
    Private m_OrgSize_TX As String
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            ' Follows the same string change test as Style_TX.
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) AndAlso String.IsNullOrEmpty(value) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso value.Equals(m_Size_TX) = False Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    Private m_Mfg_ID As Decimal?
    Private m_OldMfg_ID As Decimal?
    Private m_OrgMfg_ID As Decimal?
    Public Property Mfg_ID() As Decimal?
        Get
            If m_Mfg_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Mfg_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Follows the same three-branch nullable pattern.
            If value IsNot Nothing AndAlso m_Mfg_ID Is Nothing Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID IsNot Nothing AndAlso value Is Nothing Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf value IsNot Nothing AndAlso m_Mfg_ID IsNot Nothing AndAlso value.Equals(m_Mfg_ID) = False Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    Private m_Color_ID As Decimal?
    Private m_OldColor_ID As Decimal?
    Private m_OrgColor_ID As Decimal?
    Public Property Color_ID() As Decimal?
        Get
            If m_Color_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Color_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Follows the same three-branch nullable pattern. It is stored independently of
            ' Color_Name_TX, and neither setter updates the other.
            If value IsNot Nothing AndAlso m_Color_ID Is Nothing Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID IsNot Nothing AndAlso value Is Nothing Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf value IsNot Nothing AndAlso m_Color_ID IsNot Nothing AndAlso value.Equals(m_Color_ID) = False Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property

    Private m_Vendor_Name_TX As String
    Private m_OldVendor_Name_TX As String
    Private m_OrgVendor_Name_TX As String
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            ' Follows the same string change test.
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso value.Equals(m_Vendor_Name_TX) = False Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    Private m_Color_Name_TX As String
    Private m_OldColor_Name_TX As String
    Private m_OrgColor_Name_TX As String
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal value As String)
            ' Follows the same string change test.
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Color_Name_TX) Then
                m_Color_Name_TX = value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Color_Name_TX) AndAlso String.IsNullOrEmpty(value) Then
                m_Color_Name_TX = value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Color_Name_TX) AndAlso value.Equals(m_Color_Name_TX) = False Then
                m_Color_Name_TX = value
                NotifyPropertyChanged("Color_Name_TX")
            End If
        End Set
    End Property

    Private m_ItemNum As String
    Private m_OldItemNum As String
    Private m_OrgItemNum As String
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal value As String)
            ' Although this holds an item number, it is a string, so "007" and "7" are different
            ' values and setting one over the other notifies.
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_ItemNum) Then
                m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(m_ItemNum) AndAlso String.IsNullOrEmpty(value) Then
                m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ItemNum) AndAlso value.Equals(m_ItemNum) = False Then
                m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            End If
        End Set
    End Property

    Private m_Ref_Unit_CD As Decimal?
    Private m_OldRef_Unit_CD As Decimal?
    Private m_OrgRef_Unit_CD As Decimal?
    Public Property Ref_Unit_CD() As Decimal?
        Get
            If m_Ref_Unit_CD Is Nothing Then
                Return Nothing
            Else
                Return m_Ref_Unit_CD.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Follows the same three-branch nullable pattern, holding a Decimal? value.
            If value IsNot Nothing AndAlso m_Ref_Unit_CD Is Nothing Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD IsNot Nothing AndAlso value Is Nothing Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf value IsNot Nothing AndAlso m_Ref_Unit_CD IsNot Nothing AndAlso value.Equals(m_Ref_Unit_CD) = False Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property

    Private m_Name_TX As String
    Private m_OldName_TX As String
    Private m_OrgName_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Follows the same string change test.
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) AndAlso String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso value.Equals(m_Name_TX) = False Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Private m_PO_No_TX As String
    Private m_OldPO_No_TX As String
    Private m_OrgPO_No_TX As String
    Public Property PO_No_TX() As String
        Get
            Return m_PO_No_TX
        End Get
        Set(ByVal value As String)
            ' Follows the same string change test.
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_PO_No_TX) Then
                m_PO_No_TX = value
                NotifyPropertyChanged("PO_No_TX")
            ElseIf Not String.IsNullOrEmpty(m_PO_No_TX) AndAlso String.IsNullOrEmpty(value) Then
                m_PO_No_TX = value
                NotifyPropertyChanged("PO_No_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PO_No_TX) AndAlso value.Equals(m_PO_No_TX) = False Then
                m_PO_No_TX = value
                NotifyPropertyChanged("PO_No_TX")
            End If
        End Set
    End Property

    Private m_Inventory_Receive_DT As DateTime?
    Private m_OldInventory_Receive_DT As DateTime?
    Private m_OrgInventory_Receive_DT As DateTime?
    Public Property Inventory_Receive_DT() As DateTime?
        Get
            If m_Inventory_Receive_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Inventory_Receive_DT.Value
            End If
        End Get
        Set(ByVal value As DateTime?)
            ' Follows the same tick-based equality as the other DateTime? setters.
            If value IsNot Nothing AndAlso m_Inventory_Receive_DT Is Nothing Then
                m_Inventory_Receive_DT = value
                NotifyPropertyChanged("Inventory_Receive_DT")
            ElseIf m_Inventory_Receive_DT IsNot Nothing AndAlso value Is Nothing Then
                m_Inventory_Receive_DT = value
                NotifyPropertyChanged("Inventory_Receive_DT")
            ElseIf value IsNot Nothing AndAlso m_Inventory_Receive_DT IsNot Nothing AndAlso value.Equals(m_Inventory_Receive_DT) = False Then
                m_Inventory_Receive_DT = value
                NotifyPropertyChanged("Inventory_Receive_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each Original* property returns its Org field as set by the last AcceptChanges. Before any
    ''' AcceptChanges, for example after the long constructor, each reads Nothing. BeginEdit and
    ''' CancelEdit never touch these values.
    ''' </summary>
    Public ReadOnly Property OriginalInventory_Receive_Dtl_ID() As Decimal?
        Get
            Return m_OrgInventory_Receive_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPO_Dtl_ID() As Decimal?
        Get
            Return m_OrgPO_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalQty_NR() As Decimal?
        Get
            Return m_OrgQty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCost_NR() As Decimal?
        Get
            Return m_OrgCost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_ID() As Decimal?
        Get
            Return m_OrgLocation_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As DateTime?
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

    Public ReadOnly Property OriginalInventory_Receive_ID() As Decimal?
        Get
            Return m_OrgInventory_Receive_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_ID() As Decimal?
        Get
            Return m_OrgVendor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Receive_Sts_CD() As String
        Get
            Return m_OrgRef_Receive_Sts_CD
        End Get
    End Property

    Public ReadOnly Property OriginalAvailableInvoiceQty() As Decimal?
        Get
            Return m_OrgAvailableInvoiceQty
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

    Public ReadOnly Property OriginalMfg_ID() As Decimal?
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    Public ReadOnly Property OriginalColor_ID() As Decimal?
        Get
            Return m_OrgColor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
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

    Public ReadOnly Property OriginalRef_Unit_CD() As Decimal?
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalPO_No_TX() As String
        Get
            Return m_OrgPO_No_TX
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Receive_DT() As DateTime?
        Get
            Return m_OrgInventory_Receive_DT
        End Get
    End Property

    ''' <summary>
    ''' Reports Inventory_Receive_Dtl_ID boxed as Object, or Nothing while that value is unset.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Inventory_Receive_Dtl_ID
        End Get
    End Property

    ''' <summary>
    ''' Holds the most recent transfer object, either the one passed to LoadDataFromDto or the one
    ''' built by GetDto, for the child-dto methods that run after each.
    ''' </summary>
    Private m_Dto As dtoOpenVendorInvoiceItem
    ''' <summary>
    ''' Loads and accepts in one step by passing True, so a freshly loaded object starts with its
    ''' Original* values equal to the loaded data.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoOpenVendorInvoiceItem)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' The dto must not be Nothing; a Nothing dto throws NullReferenceException at dto.DtoGUID,
    ''' after StartDataLoad has already run. Values go through the setters, so a dto field that
    ''' equals the current value is skipped. A dto string of "" does not replace a stored Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoOpenVendorInvoiceItem, Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        ' DtoGUID and IsDeleted are set before the data values, inside the same StartDataLoad and
        ' EndDataLoad bracket.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Inventory_Receive_Dtl_ID = dto.Inventory_Receive_Dtl_ID
        PO_Dtl_ID = dto.PO_Dtl_ID
        Qty_NR = dto.Qty_NR
        Cost_NR = dto.Cost_NR
        Location_ID = dto.Location_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Inventory_Receive_ID = dto.Inventory_Receive_ID
        Item_ID = dto.Item_ID
        Vendor_ID = dto.Vendor_ID
        Ref_Receive_Sts_CD = dto.Ref_Receive_Sts_CD
        AvailableInvoiceQty = dto.AvailableInvoiceQty
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Mfg_ID = dto.Mfg_ID
        Color_ID = dto.Color_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        Color_Name_TX = dto.Color_Name_TX
        ItemNum = dto.ItemNum
        Ref_Unit_CD = dto.Ref_Unit_CD
        Name_TX = dto.Name_TX
        PO_No_TX = dto.PO_No_TX
        Inventory_Receive_DT = dto.Inventory_Receive_DT
        EndDataLoad()
        ' AcceptChanges runs after EndDataLoad, so the baseline captures the fully loaded values.
        ' With Accept False, the Original* values keep their earlier state, and the loaded values
        ' remain distinct from that baseline.
        If Accept = True Then
            AcceptChanges()
        End If
        ' Runs after the optional accept, with m_Dto already pointing at the incoming dto.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and replaces m_Dto with it.
    ''' </summary>
    Public Function GetDto() As dtoOpenVendorInvoiceItem
        m_Dto = New dtoOpenVendorInvoiceItem
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Only one flag is set, with insertion taking precedence. An inserted object that also has
        ' changes reports IsInserted True and leaves HasChanges at its default. An unchanged
        ' object sets neither.
        If Me.IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges = True Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the public getters. Nullable values therefore pass as Nothing or
        ' the stored value, and strings pass as stored.
        m_Dto.Inventory_Receive_Dtl_ID = Inventory_Receive_Dtl_ID
        m_Dto.PO_Dtl_ID = PO_Dtl_ID
        m_Dto.Qty_NR = Qty_NR
        m_Dto.Cost_NR = Cost_NR
        m_Dto.Location_ID = Location_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Inventory_Receive_ID = Inventory_Receive_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Ref_Receive_Sts_CD = Ref_Receive_Sts_CD
        m_Dto.AvailableInvoiceQty = AvailableInvoiceQty
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Color_ID = Color_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Color_Name_TX = Color_Name_TX
        m_Dto.ItemNum = ItemNum
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.PO_No_TX = PO_No_TX
        m_Dto.Inventory_Receive_DT = Inventory_Receive_DT
        ' Runs after every scalar value is copied, with m_Dto already assigned to the new dto.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the data values into a new instance through its setters, each raising a change
    ''' notification on the clone where it differs from what LoadNew left. DtoGUID, Selected,
    ''' ParentList, IsDeleted and the Original* baseline are not copied, so the clone starts with
    ''' its own tracking state.
    ''' </summary>
    Public Function GetClone() As OpenVendorInvoiceItem
        ' Uses the default constructor, so the clone goes through LoadNew before the values are
        ' copied over.
        Dim o As New OpenVendorInvoiceItem
        With o
            .Inventory_Receive_Dtl_ID = Me.Inventory_Receive_Dtl_ID
            .PO_Dtl_ID = Me.PO_Dtl_ID
            .Qty_NR = Me.Qty_NR
            .Cost_NR = Me.Cost_NR
            .Location_ID = Me.Location_ID
            .Creat_DT = Me.Creat_DT
            .Creat_BY = Me.Creat_BY
            .Mod_DT = Me.Mod_DT
            .Mod_BY = Me.Mod_BY
            .Activ_YN = Me.Activ_YN
            .Inventory_Receive_ID = Me.Inventory_Receive_ID
            .Item_ID = Me.Item_ID
            .Vendor_ID = Me.Vendor_ID
            .Ref_Receive_Sts_CD = Me.Ref_Receive_Sts_CD
            .AvailableInvoiceQty = Me.AvailableInvoiceQty
            .Style_TX = Me.Style_TX
            .Size_TX = Me.Size_TX
            .Mfg_ID = Me.Mfg_ID
            .Color_ID = Me.Color_ID
            .Vendor_Name_TX = Me.Vendor_Name_TX
            .Color_Name_TX = Me.Color_Name_TX
            .ItemNum = Me.ItemNum
            .Ref_Unit_CD = Me.Ref_Unit_CD
            .Name_TX = Me.Name_TX
            .PO_No_TX = Me.PO_No_TX
            .Inventory_Receive_DT = Me.Inventory_Receive_DT
        End With
        Return o
    End Function

End Class
