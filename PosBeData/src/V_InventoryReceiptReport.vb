''' <summary>
''' Holds one row of an inventory receipt report: twenty nullable numeric, date and string fields.
''' Each field is kept in three copies: the current value, an Old snapshot used to undo an edit, and
''' an Org baseline exposed through the Original* properties. Data enters from a dto through
''' LoadDataFromDto, which routes every value through the change-detecting property setters and
''' then, by default, calls AcceptChanges to make the loaded values the baseline. GetDto builds a
''' fresh dto from the current values plus the insert/change flags. BeginEdit, CancelEdit and
''' AcceptChanges move values between the three copies by direct field assignment, so they raise no
''' property-change notifications, and CancelEdit also detaches a new object from its ParentList.
''' </summary>
Public Class V_InventoryReceiptReport
    Inherits GalriVik.BaseBizDataObject
    ''' <summary>
    ''' Copied to and from the dto's DtoGUID, so a dto and this object can be matched. GetClone
    ''' gives each copy a freshly generated value instead of reusing this one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the last dto passed to LoadDataFromDto, or the last one built by GetDto. Each GetDto
    ''' call replaces it with a new instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_InventoryReceiptReport

    ''' <summary>
    ''' Current values. The Nullable(Of) fields use "no value" for a missing column. Only the
    ''' property setters raise NotifyPropertyChanged when these change; the constructor and the edit
    ''' methods assign them directly.
    ''' </summary>
    Private m_Inventory_Receive_ID As System.Nullable(Of Decimal)
    Private m_Inventory_Receive_DT As System.Nullable(Of Date)
    Private m_PO_No_TX As String
    Private m_Receive_Status As String
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    Private m_Cost_NR As System.Nullable(Of Decimal)
    Private m_Inventory_Receive_Dtl_ID As System.Nullable(Of Decimal)
    Private m_ItemNum As String
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Location_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Size_TX As String
    Private m_Style_TX As String
    Private m_VendorPartNo As String
    Private m_Mfg_Name_Tx As String
    Private m_Location_Name_TX As String
    Private m_Warehouse_Name_TX As String
    Private m_Qty_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and written back by CancelEdit. It
    ''' is meaningful only while m_Editing is True.
    ''' </summary>
    Private m_OldInventory_Receive_ID As System.Nullable(Of Decimal)
    Private m_OldInventory_Receive_DT As System.Nullable(Of Date)
    Private m_OldPO_No_TX As String
    Private m_OldReceive_Status As String
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldVendor_Name_TX As String
    Private m_OldColor_Name_TX As String
    Private m_OldCost_NR As System.Nullable(Of Decimal)
    Private m_OldInventory_Receive_Dtl_ID As System.Nullable(Of Decimal)
    Private m_OldItemNum As String
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldLocation_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldSize_TX As String
    Private m_OldStyle_TX As String
    Private m_OldVendorPartNo As String
    Private m_OldMfg_Name_Tx As String
    Private m_OldLocation_Name_TX As String
    Private m_OldWarehouse_Name_TX As String
    Private m_OldQty_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Baseline written by AcceptChanges and read by the Original* properties. It stays at the type
    ''' defaults (Nothing) until AcceptChanges runs for the first time.
    ''' </summary>
    Private m_OrgInventory_Receive_ID As System.Nullable(Of Decimal)
    Private m_OrgInventory_Receive_DT As System.Nullable(Of Date)
    Private m_OrgPO_No_TX As String
    Private m_OrgReceive_Status As String
    Private m_OrgVendor_ID As System.Nullable(Of Decimal)
    Private m_OrgVendor_Name_TX As String
    Private m_OrgColor_Name_TX As String
    Private m_OrgCost_NR As System.Nullable(Of Decimal)
    Private m_OrgInventory_Receive_Dtl_ID As System.Nullable(Of Decimal)
    Private m_OrgItemNum As String
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgLocation_ID As System.Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgStyle_TX As String
    Private m_OrgVendorPartNo As String
    Private m_OrgMfg_Name_Tx As String
    Private m_OrgLocation_Name_TX As String
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgQty_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Set by the owning collection through ParentList. CancelEdit uses it to remove a new,
    ''' cancelled object from that list; when it is Nothing, no removal is attempted.
    ''' </summary>
    Friend m_ParentList As V_InventoryReceiptReportCollection
    ''' <summary>
    ''' Runs the base LoadNew. Unlike the other constructor, it leaves every field at Nothing.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Assigns all twenty values directly, without calling LoadNew and without raising
    ''' notifications. It does not call AcceptChanges, so every Original* property returns Nothing
    ''' until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nInventory_Receive_ID As System.Nullable(Of Decimal), _
                    ByVal nInventory_Receive_DT As System.Nullable(Of Date), _
                    ByVal nPO_No_TX As String, _
                    ByVal nReceive_Status As String, _
                    ByVal nVendor_ID As System.Nullable(Of Decimal), _
                    ByVal nVendor_Name_TX As String, _
                    ByVal nColor_Name_TX As String, _
                    ByVal nCost_NR As System.Nullable(Of Decimal), _
                    ByVal nInventory_Receive_Dtl_ID As System.Nullable(Of Decimal), _
                    ByVal nItemNum As String, _
                    ByVal nItem_ID As System.Nullable(Of Decimal), _
                    ByVal nLocation_ID As System.Nullable(Of Decimal), _
                    ByVal nName_TX As String, _
                    ByVal nSize_TX As String, _
                    ByVal nStyle_TX As String, _
                    ByVal nVendorPartNo As String, _
                    ByVal nMfg_Name_Tx As String, _
                    ByVal nLocation_Name_TX As String, _
                    ByVal nWarehouse_Name_TX As String, _
                    ByVal nQty_NR As System.Nullable(Of Decimal)
                    )
        ' Bypasses the property setters, so the null-versus-empty folding that the string setters
        ' apply does not happen here. A value passed as "" is stored as "" and not left as
        ' Nothing.
        m_Inventory_Receive_ID = nInventory_Receive_ID
        m_Inventory_Receive_DT = nInventory_Receive_DT
        m_PO_No_TX = nPO_No_TX
        m_Receive_Status = nReceive_Status
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Color_Name_TX = nColor_Name_TX
        m_Cost_NR = nCost_NR
        m_Inventory_Receive_Dtl_ID = nInventory_Receive_Dtl_ID
        m_ItemNum = nItemNum
        m_Item_ID = nItem_ID
        m_Location_ID = nLocation_ID
        m_Name_TX = nName_TX
        m_Size_TX = nSize_TX
        m_Style_TX = nStyle_TX
        m_VendorPartNo = nVendorPartNo
        m_Mfg_Name_Tx = nMfg_Name_Tx
        m_Location_Name_TX = nLocation_Name_TX
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Qty_NR = nQty_NR
    End Sub
    ''' <summary>
    ''' CancelEdit removes a new object only from the list stored here. Clearing it therefore keeps
    ''' a cancelled new row in whatever list still holds it.
    ''' </summary>
    Public Property ParentList() As V_InventoryReceiptReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_InventoryReceiptReportCollection)
            m_ParentList = Value
        End Set
    End Property
    ''' <summary>
    ''' Copies every current value into its Org field, then lets the base class finish. Once this
    ''' runs, the Original* properties report the values held at that moment, and any later setter
    ''' change can be compared against them.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' accept changes to object
        m_OrgInventory_Receive_ID = m_Inventory_Receive_ID
        ' Nullable and String values are assigned as whole values. No Org field shares mutable
        ' state with its current field.
        m_OrgInventory_Receive_DT = m_Inventory_Receive_DT
        m_OrgPO_No_TX = m_PO_No_TX
        m_OrgReceive_Status = m_Receive_Status
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgColor_Name_TX = m_Color_Name_TX
        m_OrgCost_NR = m_Cost_NR
        m_OrgInventory_Receive_Dtl_ID = m_Inventory_Receive_Dtl_ID
        m_OrgItemNum = m_ItemNum
        m_OrgItem_ID = m_Item_ID
        m_OrgLocation_ID = m_Location_ID
        m_OrgName_TX = m_Name_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgVendorPartNo = m_VendorPartNo
        m_OrgMfg_Name_Tx = m_Mfg_Name_Tx
        m_OrgLocation_Name_TX = m_Location_Name_TX
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgQty_NR = m_Qty_NR


        ' Runs after the Org copy, so the baseline is already in place when the base class
        ' finishes its own AcceptChanges work.
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Saves the Old snapshot only on the first call of an edit session; repeated calls keep the
    ''' earliest snapshot. For example, with Qty_NR 3, a call to BeginEdit, a set to 4, a second
    ''' BeginEdit and then CancelEdit restore 3, not 4.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Without this guard, a nested BeginEdit would overwrite the snapshot with already-edited
        ' values, and CancelEdit could no longer undo them.
        If Not m_Editing Then
            ' save object property values in case of cancel
            m_OldInventory_Receive_ID = m_Inventory_Receive_ID
            m_OldInventory_Receive_DT = m_Inventory_Receive_DT
            m_OldPO_No_TX = m_PO_No_TX
            m_OldReceive_Status = m_Receive_Status
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldColor_Name_TX = m_Color_Name_TX
            m_OldCost_NR = m_Cost_NR
            m_OldInventory_Receive_Dtl_ID = m_Inventory_Receive_Dtl_ID
            m_OldItemNum = m_ItemNum
            m_OldItem_ID = m_Item_ID
            m_OldLocation_ID = m_Location_ID
            m_OldName_TX = m_Name_TX
            m_OldSize_TX = m_Size_TX
            m_OldStyle_TX = m_Style_TX
            m_OldVendorPartNo = m_VendorPartNo
            m_OldMfg_Name_Tx = m_Mfg_Name_Tx
            m_OldLocation_Name_TX = m_Location_Name_TX
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldQty_NR = m_Qty_NR

        End If
        ' Set outside the If block, so the flag stays True however many times BeginEdit is called
        ' until CancelEdit clears it.
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Restores the Old snapshot only when an edit session is open. The fields are assigned
    ''' directly, so bound listeners receive no notification for the restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without an open session, the Old fields may hold a stale snapshot or Nothing, so nothing
        ' is restored.
        If m_Editing Then
            ' restore object values
            m_Inventory_Receive_ID = m_OldInventory_Receive_ID
            m_Inventory_Receive_DT = m_OldInventory_Receive_DT
            m_PO_No_TX = m_OldPO_No_TX
            m_Receive_Status = m_OldReceive_Status
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Color_Name_TX = m_OldColor_Name_TX
            m_Cost_NR = m_OldCost_NR
            m_Inventory_Receive_Dtl_ID = m_OldInventory_Receive_Dtl_ID
            m_ItemNum = m_OldItemNum
            m_Item_ID = m_OldItem_ID
            m_Location_ID = m_OldLocation_ID
            m_Name_TX = m_OldName_TX
            m_Size_TX = m_OldSize_TX
            m_Style_TX = m_OldStyle_TX
            m_VendorPartNo = m_OldVendorPartNo
            m_Mfg_Name_Tx = m_OldMfg_Name_Tx
            m_Location_Name_TX = m_OldLocation_Name_TX
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Qty_NR = m_OldQty_NR

        End If
        ' Runs whether or not an edit session was open. A new object with a parent list is removed
        ' from it on every CancelEdit.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Ends the session, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
    ''' <summary>
    ''' Plain storage with no change notification. LoadDataFromDto, GetDto and GetClone read and
    ''' write it.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' The numeric and date setters all share one pattern. A change from no value to a value, or a
    ''' change between two unequal values, stores the new value and notifies. Setting no value over
    ''' no value, or an equal value, does nothing.
    ''' </summary>
    Public Property Inventory_Receive_ID() As System.Nullable(Of Decimal)
        Get
            ' Both branches produce the same result. An empty Nullable and Nothing convert to the
            ' same Nullable(Of Decimal).
            If Not m_Inventory_Receive_ID.HasValue Then
                Return Nothing
            Else
                Return m_Inventory_Receive_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' The first branch covers a value arriving where there was none. For example, going
            ' from Nothing to 12 stores 12 and raises "Inventory_Receive_ID".
            If Value.HasValue And Not m_Inventory_Receive_ID.HasValue Then
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf Not m_Inventory_Receive_ID.HasValue And Not Value.HasValue Then
                ' do nothing if both are null
            ElseIf Value.Equals(m_Inventory_Receive_ID) Then
                ' do nothing
            Else
                ' This branch is also reached when clearing a set value. With 12 stored and
                ' Nothing assigned, Nothing.Equals(12) is False, so the field becomes Nothing and
                ' a notification is raised.
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Date comparison goes through Date.Equals on the Ticks, so two values that differ only in
    ''' time of day count as a change.
    ''' </summary>
    Public Property Inventory_Receive_DT() As System.Nullable(Of Date)
        Get
            If Not m_Inventory_Receive_DT.HasValue Then
                Return Nothing
            Else
                Return m_Inventory_Receive_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_Inventory_Receive_DT.HasValue Then
                m_Inventory_Receive_DT = Value
                NotifyPropertyChanged("Inventory_Receive_DT")
            ElseIf Not m_Inventory_Receive_DT.HasValue And Not Value.HasValue Then
                ' do nothing if both are null
            ElseIf Value.Equals(m_Inventory_Receive_DT) Then
                ' do nothing
            Else
                ' Any different date lands here, including a set value replaced by Nothing.
                m_Inventory_Receive_DT = Value
                NotifyPropertyChanged("Inventory_Receive_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The string setters all share one pattern that treats Nothing and "" as the same value.
    ''' Replacing Nothing with "", or "" with Nothing, does nothing and raises no notification, so
    ''' the field keeps whichever of the two it already held.
    ''' </summary>
    Public Property PO_No_TX() As String
        Get
            Return m_PO_No_TX
        End Get
        Set(ByVal Value As String)
            ' A non-empty value replacing an empty or Nothing field. For example, going from
            ' Nothing to "PO-1" stores the value and notifies.
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_PO_No_TX) Then
                m_PO_No_TX = Value
                NotifyPropertyChanged("PO_No_TX")
            ElseIf (Not String.IsNullOrEmpty(m_PO_No_TX)) And String.IsNullOrEmpty(Value) Then
                ' A non-empty field cleared to "" or Nothing stores exactly what was passed, so
                ' after clearing the field may hold either "" or Nothing.
                m_PO_No_TX = Value
                NotifyPropertyChanged("PO_No_TX")
            ElseIf String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_PO_No_TX) Then
                ' do nothing both strings are empty
            ElseIf Value.Equals(m_PO_No_TX) Then
                ' do nothing if new and old values are the same
            Else
                ' Reached only when both strings are non-empty and differ. String.Equals is
                ' ordinal and case-sensitive, so going from "abc" to "ABC" counts as a change.
                m_PO_No_TX = Value
                NotifyPropertyChanged("PO_No_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string pattern as PO_No_TX. A status that differs only in letter case is
    ''' stored and raises a notification.
    ''' </summary>
    Public Property Receive_Status() As String
        Get
            Return m_Receive_Status
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Receive_Status) Then
                m_Receive_Status = Value
                NotifyPropertyChanged("Receive_Status")
            ElseIf (Not String.IsNullOrEmpty(m_Receive_Status)) And String.IsNullOrEmpty(Value) Then
                ' Clearing a non-empty status stores the empty value as passed and notifies.
                m_Receive_Status = Value
                NotifyPropertyChanged("Receive_Status")
            ElseIf String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Receive_Status) Then
                ' do nothing both strings are empty
            ElseIf Value.Equals(m_Receive_Status) Then
                ' do nothing if new and old values are the same
            Else
                m_Receive_Status = Value
                NotifyPropertyChanged("Receive_Status")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same nullable pattern. Assigning the current vendor id again raises no
    ''' notification.
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                Return m_Vendor_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Not m_Vendor_ID.HasValue And Not Value.HasValue Then
                ' do nothing if both are null
            ElseIf Value.Equals(m_Vendor_ID) Then
                ' do nothing
            Else
                ' Reached for a different id, or for a set id replaced by Nothing.
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Null and empty vendor names count as equal, so loading "" over a field that holds Nothing
    ''' leaves it as Nothing.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Vendor_Name_TX)) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                ' do nothing both strings are empty
            ElseIf Value.Equals(m_Vendor_Name_TX) Then
                ' do nothing if new and old values are the same
            Else
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same null/empty-folding rule as the other string properties.
    ''' </summary>
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Color_Name_TX) Then
                m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Color_Name_TX)) And String.IsNullOrEmpty(Value) Then
                m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Color_Name_TX) Then
                ' do nothing both strings are empty
            ElseIf Value.Equals(m_Color_Name_TX) Then
                ' do nothing if new and old values are the same
            Else
                m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Decimal.Equals compares numeric value, not scale. With 5.0 stored, assigning 5.00 raises no
    ''' notification and the stored value keeps the scale of 5.0.
    ''' </summary>
    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return m_Cost_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Cost_NR.HasValue Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Not m_Cost_NR.HasValue And Not Value.HasValue Then
                ' do nothing if both are null
            ElseIf Value.Equals(m_Cost_NR) Then
                ' do nothing
            Else
                ' Reached when the cost value differs numerically, or when a set cost is cleared
                ' to Nothing.
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This value is the one PkId returns, so changing it changes the object's key.
    ''' </summary>
    Public Property Inventory_Receive_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Inventory_Receive_Dtl_ID.HasValue Then
                Return Nothing
            Else
                Return m_Inventory_Receive_Dtl_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Inventory_Receive_Dtl_ID.HasValue Then
                m_Inventory_Receive_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Receive_Dtl_ID")
            ElseIf Not m_Inventory_Receive_Dtl_ID.HasValue And Not Value.HasValue Then
                ' do nothing if both are null
            ElseIf Value.Equals(m_Inventory_Receive_Dtl_ID) Then
                ' do nothing
            Else
                m_Inventory_Receive_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Receive_Dtl_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Compared ordinally; a trailing space or different letter case counts as a new item number.
    ''' </summary>
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_ItemNum) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf (Not String.IsNullOrEmpty(m_ItemNum)) And String.IsNullOrEmpty(Value) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_ItemNum) Then
                ' do nothing both strings are empty
            ElseIf Value.Equals(m_ItemNum) Then
                ' do nothing if new and old values are the same
            Else
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same nullable pattern; "Item_ID" is raised only on an actual change.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not m_Item_ID.HasValue And Not Value.HasValue Then
                ' do nothing if both are null
            ElseIf Value.Equals(m_Item_ID) Then
                ' do nothing
            Else
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same nullable pattern; clearing a set location goes through the Else branch and
    ''' notifies.
    ''' </summary>
    Public Property Location_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Location_ID.HasValue Then
                Return Nothing
            Else
                Return m_Location_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Location_ID.HasValue Then
                m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            ElseIf Not m_Location_ID.HasValue And Not Value.HasValue Then
                ' do nothing if both are null
            ElseIf Value.Equals(m_Location_ID) Then
                ' do nothing
            Else
                m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string pattern as the other text fields.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX)) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Name_TX) Then
                ' do nothing both strings are empty
            ElseIf Value.Equals(m_Name_TX) Then
                ' do nothing if new and old values are the same
            Else
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string pattern; going from "M" to "m" is a change.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Size_TX)) And String.IsNullOrEmpty(Value) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Size_TX) Then
                ' do nothing both strings are empty
            ElseIf Value.Equals(m_Size_TX) Then
                ' do nothing if new and old values are the same
            Else
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string pattern; switching between "" and Nothing is not a change.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Style_TX)) And String.IsNullOrEmpty(Value) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Style_TX) Then
                ' do nothing both strings are empty
            ElseIf Value.Equals(m_Style_TX) Then
                ' do nothing if new and old values are the same
            Else
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string pattern; assigning the same value again raises nothing.
    ''' </summary>
    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_VendorPartNo) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf (Not String.IsNullOrEmpty(m_VendorPartNo)) And String.IsNullOrEmpty(Value) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_VendorPartNo) Then
                ' do nothing both strings are empty
            ElseIf Value.Equals(m_VendorPartNo) Then
                ' do nothing if new and old values are the same
            Else
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Notifies under the name "Mfg_Name_Tx", matching this property's own spelling, which
    ''' listeners must use as well.
    ''' </summary>
    Public Property Mfg_Name_Tx() As String
        Get
            Return m_Mfg_Name_Tx
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Mfg_Name_Tx) Then
                m_Mfg_Name_Tx = Value
                NotifyPropertyChanged("Mfg_Name_Tx")
            ElseIf (Not String.IsNullOrEmpty(m_Mfg_Name_Tx)) And String.IsNullOrEmpty(Value) Then
                m_Mfg_Name_Tx = Value
                NotifyPropertyChanged("Mfg_Name_Tx")
            ElseIf String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Mfg_Name_Tx) Then
                ' do nothing both strings are empty
            ElseIf Value.Equals(m_Mfg_Name_Tx) Then
                ' do nothing if new and old values are the same
            Else
                m_Mfg_Name_Tx = Value
                NotifyPropertyChanged("Mfg_Name_Tx")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string pattern as the other name fields.
    ''' </summary>
    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Location_Name_TX) Then
                m_Location_Name_TX = Value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Location_Name_TX)) And String.IsNullOrEmpty(Value) Then
                m_Location_Name_TX = Value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Location_Name_TX) Then
                ' do nothing both strings are empty
            ElseIf Value.Equals(m_Location_Name_TX) Then
                ' do nothing if new and old values are the same
            Else
                m_Location_Name_TX = Value
                NotifyPropertyChanged("Location_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string pattern as the other name fields.
    ''' </summary>
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Warehouse_Name_TX)) And String.IsNullOrEmpty(Value) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                ' do nothing both strings are empty
            ElseIf Value.Equals(m_Warehouse_Name_TX) Then
                ' do nothing if new and old values are the same
            Else
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Quantities follow the nullable pattern. Replacing 3 with 3.0 is not a change, because
    ''' Decimal.Equals compares numeric value.
    ''' </summary>
    Public Property Qty_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Qty_NR.HasValue Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Not m_Qty_NR.HasValue And Not Value.HasValue Then
                ' do nothing if both are null
            ElseIf Value.Equals(m_Qty_NR) Then
                ' do nothing
            Else
                ' Reached when a quantity changes value or is cleared to Nothing.
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' These read-only properties return the Org baseline written by AcceptChanges, not the value
    ''' at the start of the current edit session, which is held in the Old fields.
    ''' </summary>
    Public ReadOnly Property OriginalInventory_Receive_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Receive_ID
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_Receive_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgInventory_Receive_DT
        End Get
    End Property
    Public ReadOnly Property OriginalPO_No_TX() As String
        Get
            Return m_OrgPO_No_TX
        End Get
    End Property
    Public ReadOnly Property OriginalReceive_Status() As String
        Get
            Return m_OrgReceive_Status
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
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
    Public ReadOnly Property OriginalCost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_Receive_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Receive_Dtl_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItemNum() As String
        Get
            Return m_OrgItemNum
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalLocation_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgLocation_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property
    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property
    Public ReadOnly Property OriginalVendorPartNo() As String
        Get
            Return m_OrgVendorPartNo
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_Name_Tx() As String
        Get
            Return m_OrgMfg_Name_Tx
        End Get
    End Property
    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get
            Return m_OrgLocation_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property
    ''' <summary>
    ''' Like every Original* property, this returns Nothing until AcceptChanges has run at least
    ''' once.
    ''' </summary>
    Public ReadOnly Property OriginalQty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty_NR
        End Get
    End Property
    ''' <summary>
    ''' The key is the detail id, not the receipt id. Several rows can share one
    ''' Inventory_Receive_ID while each has its own Inventory_Receive_Dtl_ID.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Inventory_Receive_Dtl_ID
        End Get
    End Property
    ''' <summary>
    ''' Loads the dto and, through the True argument, accepts the loaded values as the new baseline.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InventoryReceiptReport)
        ' Passes True, so the one-argument form always calls AcceptChanges.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Copies the dto into this object through the property setters, so the change detection and
    ''' null/empty folding apply to every field. Passing Accept = False keeps the previous Org
    ''' baseline, so the loaded values show up as changes against it.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InventoryReceiptReport, ByVal Accept As Boolean)
        ' Paired with EndDataLoad below, and the pair wraps only the field copying.
        StartDataLoad()
        ' Keeps the dto instance that was passed in, not a copy.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' Assigned before the fields, so the deletion state matches the dto before any value
        ' changes arrive.
        IsDeleted = dto.IsDeleted
        ' Because this goes through the setter, a dto holding the id already stored raises no
        ' notification.
        Inventory_Receive_ID = dto.Inventory_Receive_ID
        Inventory_Receive_DT = dto.Inventory_Receive_DT
        PO_No_TX = dto.PO_No_TX
        Receive_Status = dto.Receive_Status
        Vendor_ID = dto.Vendor_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        Color_Name_TX = dto.Color_Name_TX
        Cost_NR = dto.Cost_NR
        ' Sets the key that PkId returns.
        Inventory_Receive_Dtl_ID = dto.Inventory_Receive_Dtl_ID
        ItemNum = dto.ItemNum
        Item_ID = dto.Item_ID
        Location_ID = dto.Location_ID
        Name_TX = dto.Name_TX
        Size_TX = dto.Size_TX
        Style_TX = dto.Style_TX
        VendorPartNo = dto.VendorPartNo
        Mfg_Name_Tx = dto.Mfg_Name_Tx
        Location_Name_TX = dto.Location_Name_TX
        Warehouse_Name_TX = dto.Warehouse_Name_TX
        Qty_NR = dto.Qty_NR

        ' Closes the load before AcceptChanges, so the baseline is taken only after every field
        ' has been copied.
        EndDataLoad()
        ' When Accept is True, the Org fields become exactly the loaded values, and the Original*
        ' properties then match the current ones.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Runs last, after the baseline decision, whatever the value of Accept.
        Me.LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new dto on every call, so earlier results are not updated by later changes to this
    ''' object.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_InventoryReceiptReport
        ' Replaces the previous m_Dto, including one stored by LoadDataFromDto.
        m_Dto = New PosCommon.dtoV_InventoryReceiptReport

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence. An inserted object's dto is marked IsInserted only, and
        ' HasChanges is not set here even when fields were edited.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, so empty Nullables reach the dto as no value.
        m_Dto.Inventory_Receive_ID = Inventory_Receive_ID
        m_Dto.Inventory_Receive_DT = Inventory_Receive_DT
        m_Dto.PO_No_TX = PO_No_TX
        m_Dto.Receive_Status = Receive_Status
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Color_Name_TX = Color_Name_TX
        m_Dto.Cost_NR = Cost_NR
        m_Dto.Inventory_Receive_Dtl_ID = Inventory_Receive_Dtl_ID
        m_Dto.ItemNum = ItemNum
        m_Dto.Item_ID = Item_ID
        m_Dto.Location_ID = Location_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Style_TX = Style_TX
        m_Dto.VendorPartNo = VendorPartNo
        m_Dto.Mfg_Name_Tx = Mfg_Name_Tx
        m_Dto.Location_Name_TX = Location_Name_TX
        m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
        m_Dto.Qty_NR = Qty_NR

        ' Called after all scalar fields are set and before the dto is returned.
        GetChildDtos()
        ' Returns the same instance now held in m_Dto.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Creates an independent copy through the parameterless constructor, so LoadNew runs and the
    ''' values pass through the setters. It copies only the current values; IsDeleted, ParentList
    ''' and the Old and Org snapshots are left at their defaults.
    ''' </summary>
    Public Function GetClone() As V_InventoryReceiptReport
        ' The clone receives a freshly generated DtoGUID, so its dto cannot be matched to this
        ' object's dto by GUID.
        Return New V_InventoryReceiptReport() With {.DtoGUID = System.Guid.NewGuid(), _
                                .Inventory_Receive_ID = Inventory_Receive_ID, _
                                .Inventory_Receive_DT = Inventory_Receive_DT, _
                                .PO_No_TX = PO_No_TX, _
                                .Receive_Status = Receive_Status, _
                                .Vendor_ID = Vendor_ID, _
                                .Vendor_Name_TX = Vendor_Name_TX, _
                                .Color_Name_TX = Color_Name_TX, _
                                .Cost_NR = Cost_NR, _
                                .Inventory_Receive_Dtl_ID = Inventory_Receive_Dtl_ID, _
                                .ItemNum = ItemNum, _
                                .Item_ID = Item_ID, _
                                .Location_ID = Location_ID, _
                                .Name_TX = Name_TX, _
                                .Size_TX = Size_TX, _
                                .Style_TX = Style_TX, _
                                .VendorPartNo = VendorPartNo, _
                                .Mfg_Name_Tx = Mfg_Name_Tx, _
                                .Location_Name_TX = Location_Name_TX, _
                                .Warehouse_Name_TX = Warehouse_Name_TX, _
                                .Qty_NR = Qty_NR
                }

    End Function

End Class
