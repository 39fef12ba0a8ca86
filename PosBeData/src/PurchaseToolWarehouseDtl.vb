' Holds one warehouse's row for an item in a purchasing tool: stock levels, costs, a vendor part
' number, and a QtyToOrder value that reads from and writes into the first purchase order held by
' the parent item. Each instance belongs to a PurchaseToolWarehouseDtlCollection through
' ParentList, and reaches the parent purchase tool item, its DataManager and the service client
' through that collection. Field values move in and out as dtoPurchaseToolWarehouseDtl objects.
' Every field has three copies: the current value, an edit snapshot taken by BeginEdit and
' restored by CancelEdit, and an accepted baseline set by AcceptChanges. Reading QtyToOrder can
' record a kit item on the parent item, and a later write uses that record to choose which order
' line to change.
Imports GalriVik
Imports PosCommon
Public Class PurchaseToolWarehouseDtl
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Fallback quantity that the QtyToOrder getter returns when no purchase order line matches.
    ''' Every setter call stores its value here, whether or not an order line was touched.
    ''' </summary>
    Private m_Qty_To_Order As Decimal = 0

    ''' <summary>
    ''' The quantity is read live from PurchaseOrder(0) of the parent item instead of from a field.
    ''' Kit lines are checked before lines for the item itself. ParentList and its
    ''' ParentPurchaseToolItem must be set before this property is read or written, because both
    ''' accessors dereference them.
    ''' </summary>
    Public Property QtyToOrder() As Decimal
        Get
            ' The order is consulted only when this row has a positive Item_ID, the parent item
            ' has a PurchaseOrder collection, and Warehouse_ID is positive. Otherwise the cached
            ' value is returned.
            If Item_ID > 0 And ParentList.ParentPurchaseToolItem.PurchaseOrder IsNot Nothing And Warehouse_ID > 0 Then
                ' Loads the active OrderKit rows whose Kit_Item_ID is this item and whose own
                ' Item_ID is positive. These are the alternate items that can be ordered in place
                ' of this one.
                Dim OrderKits As New OrderKitCollection(ParentList.DataManager)
                OrderKits.Query.SetWhere_Kit_Item_ID_Equals(Item_ID.Value)
                OrderKits.Query.SetWhere_Item_ID_GreaterThan("0")
                OrderKits.Query.SetWhere_Activ_YN_Equals("Y")
                OrderKits.LoadDataUsingQuery()
                If OrderKits.Count > 0 Then
                    ' The first kit row, in load order, that has a nonzero quantity on an order
                    ' line for this warehouse wins. A matching line with quantity zero is skipped
                    ' and the search continues.
                    For Each OrderKit As OrderKit In OrderKits
                        Dim Item_ID_INT As Integer = OrderKit.Item_ID

                        ' Only the first line of the first purchase order is examined. For
                        ' example, item 100 with an active kit row for item 205, and a line for
                        ' 205 in warehouse 3 with Qty_NR 12, gives 12.
                        Dim PurchaseOrderDtls As IEnumerable(Of PurchaseOrderDtl) = From d In ParentList.ParentPurchaseToolItem.PurchaseOrder(0).PurchaseOrderDtls Where d.Item_ID = Item_ID_INT And d.Warehouse_ID = Warehouse_ID
                        If PurchaseOrderDtls.Count > 0 Then
                            If PurchaseOrderDtls(0).Qty_NR <> 0 Then
                                ' The getter has a side effect here: it records the kit item on
                                ' the parent. The setter later reads Order_Item_ID to decide which
                                ' line to update or create, so reading before writing changes what
                                ' a write does.
                                ParentList.ParentPurchaseToolItem.Order_Item_ID = OrderKit.Item_ID
                                Return PurchaseOrderDtls(0).Qty_NR.Value
                            End If
                        End If
                    Next
                End If

                ' No kit line applies, so the quantity comes from the first order line for this
                ' row's own item and warehouse. A line with quantity zero is still returned here.
                Dim PurchaseOrderDtlBaseItems As IEnumerable(Of PurchaseOrderDtl) = From d In ParentList.ParentPurchaseToolItem.PurchaseOrder(0).PurchaseOrderDtls Where d.Item_ID = Item_ID And d.Warehouse_ID = Warehouse_ID
                If PurchaseOrderDtlBaseItems.Count > 0 Then
                    Return PurchaseOrderDtlBaseItems(0).Qty_NR.Value
                Else
                    ' No order line exists yet for this item and warehouse, so the last value
                    ' assigned through the setter is shown.
                    Return m_Qty_To_Order
                End If
            Else
                Return m_Qty_To_Order
            End If
        End Get
        Set(value As Decimal)
            ' Applies the same guard as the getter. When it fails, only the cached value changes
            ' and no order line is created or saved.
            If Item_ID > 0 And ParentList.ParentPurchaseToolItem.PurchaseOrder IsNot Nothing And Warehouse_ID > 0 Then
                Dim Has_Item_ID_Updated As Boolean = False

                ' Stage one updates the existing line for this row's own item and warehouse, if
                ' there is one. When the base line exists, the kit line is not touched.
                Dim PurchaseOrderDtlBaseItems As IEnumerable(Of PurchaseOrderDtl) = From d In ParentList.ParentPurchaseToolItem.PurchaseOrder(0).PurchaseOrderDtls Where d.Item_ID = Item_ID And d.Warehouse_ID = Warehouse_ID
                If PurchaseOrderDtlBaseItems.Count > 0 Then
                    PurchaseOrderDtlBaseItems(0).Qty_NR = value
                    Has_Item_ID_Updated = True
                End If

                If Has_Item_ID_Updated = False Then
                    ' Stage two runs only when no base line exists and a kit item was recorded on
                    ' the parent. An Order_Item_ID of zero means no kit item was recorded.
                    If ParentList.ParentPurchaseToolItem.Order_Item_ID <> 0 Then
                        Dim PurchaseOrderDtlKitItems As IEnumerable(Of PurchaseOrderDtl) = From d In ParentList.ParentPurchaseToolItem.PurchaseOrder(0).PurchaseOrderDtls Where d.Item_ID = ParentList.ParentPurchaseToolItem.Order_Item_ID And d.Warehouse_ID = Warehouse_ID
                        If PurchaseOrderDtlKitItems.Count > 0 Then

                            PurchaseOrderDtlKitItems(0).Qty_NR = value

                            ' The case count is the quantity divided by units per case. For
                            ' example, 24 units at 6 per case gives 4. If the division throws,
                            ' such as with a zero case size, Case_NR takes the raw quantity
                            ' instead.
                            Try
                                PurchaseOrderDtlKitItems(0).Case_NR = value / PurchaseOrderDtlKitItems(0).Case_Qty_NR
                            Catch ex As Exception
                                PurchaseOrderDtlKitItems(0).Case_NR = value

                            End Try

                            Has_Item_ID_Updated = True
                        End If
                    End If
                End If

                ' Stage three adds a new line only when nothing was updated and the quantity is
                ' nonzero. Setting zero on an item with no line therefore never creates an empty
                ' line.
                If Has_Item_ID_Updated = False AndAlso value <> 0 Then

                    ' NewPurchaseOrderDtl is called on the order's detail collection, so the new
                    ' line is created through that collection before its fields are filled in
                    ' here.
                    Dim NewPurchaseOrder As PurchaseOrderDtl = ParentList.ParentPurchaseToolItem.PurchaseOrder(0).PurchaseOrderDtls.NewPurchaseOrderDtl
                    NewPurchaseOrder.Warehouse_ID = Warehouse_ID

                    ' When a kit item was recorded, the new line is for that kit item, but only if
                    ' an active Kit row exists for it. Otherwise the line falls back to this row's
                    ' own item.
                    If ParentList.ParentPurchaseToolItem.Order_Item_ID <> 0 Then
                        Dim Kits As New KitCollection(ParentList.DataManager)

                        Kits.Query.SetWhere_Item_ID_Equals(ParentList.ParentPurchaseToolItem.Order_Item_ID)
                        Kits.Query.SetWhere_Activ_YN_Equals("Y")

                        Kits.LoadDataUsingQuery()
                        If Kits.Count > 0 Then
                            ' Vendor-specific ordering data for the kit item is looked up by item,
                            ' the parent's Vendor_ID and the active flag. Only the first result is
                            ' used.
                            Dim PurchaseToolVendorDtl As New PurchaseToolItemDtlCollection(ParentList.DataManager)

                            PurchaseToolVendorDtl.Query.SetWhere_Item_ID_Equals(ParentList.ParentPurchaseToolItem.Order_Item_ID)
                            PurchaseToolVendorDtl.Query.SetWhere_Vendor_ID_Equals(ParentList.ParentPurchaseToolItem.Vendor_ID)

                            PurchaseToolVendorDtl.Query.SetWhere_Activ_YN_Equals("Y")
                            PurchaseToolVendorDtl.LoadDataUsingQuery()

                            If PurchaseToolVendorDtl.Count > 0 Then
                                NewPurchaseOrder.Vendor_PartNo_TX = PurchaseToolVendorDtl(0).VendorPartNo
                                ' The vendor's order quantity becomes the case size, and case cost
                                ' is the case size times the catalogue cost. For example, 12 per
                                ' case at 2.50 gives 30.
                                NewPurchaseOrder.Case_Qty_NR = PurchaseToolVendorDtl(0).Order_Qty_NR
                                If PurchaseToolVendorDtl(0).Order_Qty_NR IsNot Nothing AndAlso PurchaseToolVendorDtl(0).Cat_Cost_NR IsNot Nothing Then
                                    NewPurchaseOrder.Case_Cost_NR = PurchaseToolVendorDtl(0).Order_Qty_NR * PurchaseToolVendorDtl(0).Cat_Cost_NR
                                End If

                                NewPurchaseOrder.Cost_NR = PurchaseToolVendorDtl(0).Cat_Cost_NR

                            End If

                            ' The description comes from the kit record's base name, even when no
                            ' vendor row was found, and the line is keyed to the kit item.
                            NewPurchaseOrder.Item_Desc_TX = Kits(0).Base_Name_TX

                            NewPurchaseOrder.Item_ID = ParentList.ParentPurchaseToolItem.Order_Item_ID
                            NewPurchaseOrder.Qty_NR = value

                            If value <> 0 Then
                                ' The case count is set only when the case size is present and
                                ' nonzero. For example, a quantity of 36 at 12 per case gives
                                ' Case_NR 3. Otherwise Case_NR keeps whatever NewPurchaseOrderDtl
                                ' gave it.
                                If NewPurchaseOrder.Case_Qty_NR IsNot Nothing AndAlso NewPurchaseOrder.Case_Qty_NR <> 0 Then
                                    NewPurchaseOrder.Case_NR = value / NewPurchaseOrder.Case_Qty_NR
                                End If
                            End If

                        Else
                            ' An Order_Item_ID was recorded, but no active Kit row matches it. The
                            ' line is built from this row and the parent item, the same way as
                            ' when no kit item was recorded.
                            NewPurchaseOrder.Vendor_PartNo_TX = Me.VendorPartNo
                            NewPurchaseOrder.Item_Desc_TX = ParentList.ParentPurchaseToolItem.Name_TX

                            NewPurchaseOrder.Item_ID = Item_ID
                            NewPurchaseOrder.Qty_NR = value

                            ' Costs come from the parent purchase tool item rather than from this
                            ' warehouse row's own Cat_Cost_NR.
                            NewPurchaseOrder.Cost_NR = m_ParentList.ParentPurchaseToolItem.Cat_Cost_NR
                            NewPurchaseOrder.Case_Qty_NR = m_ParentList.ParentPurchaseToolItem.Order_Qty_NR
                            ' Case cost is set only when both the case size and the unit cost are
                            ' present. Otherwise it is left as created.
                            If NewPurchaseOrder.Case_Qty_NR IsNot Nothing AndAlso NewPurchaseOrder.Cost_NR IsNot Nothing Then
                                NewPurchaseOrder.Case_Cost_NR = NewPurchaseOrder.Case_Qty_NR * NewPurchaseOrder.Cost_NR
                            End If

                            If value <> 0 Then
                                If NewPurchaseOrder.Case_Qty_NR IsNot Nothing Then
                                    NewPurchaseOrder.Case_NR = value / NewPurchaseOrder.Case_Qty_NR
                                End If
                            End If
                        End If

                    Else
                        ' No kit item is recorded, so the new line orders this row's item and uses
                        ' the vendor part number and costs held here and on the parent item.
                        NewPurchaseOrder.Vendor_PartNo_TX = Me.VendorPartNo
                        NewPurchaseOrder.Item_Desc_TX = ParentList.ParentPurchaseToolItem.Name_TX

                        NewPurchaseOrder.Item_ID = Item_ID
                        NewPurchaseOrder.Qty_NR = value

                        NewPurchaseOrder.Cost_NR = m_ParentList.ParentPurchaseToolItem.Cat_Cost_NR
                        NewPurchaseOrder.Case_Qty_NR = m_ParentList.ParentPurchaseToolItem.Order_Qty_NR
                        If NewPurchaseOrder.Case_Qty_NR IsNot Nothing AndAlso NewPurchaseOrder.Cost_NR IsNot Nothing Then
                            NewPurchaseOrder.Case_Cost_NR = NewPurchaseOrder.Case_Qty_NR * NewPurchaseOrder.Cost_NR
                        End If

                        ' Like the kit path, the case count is derived only when the case size is
                        ' present and nonzero.
                        If value <> 0 Then
                            If NewPurchaseOrder.Case_Qty_NR IsNot Nothing AndAlso NewPurchaseOrder.Case_Qty_NR <> 0 Then
                                NewPurchaseOrder.Case_NR = value / NewPurchaseOrder.Case_Qty_NR
                            End If
                        End If
                    End If
                End If

                ' Saves the purchase order collection every time the guard passes, including when
                ' value is zero and no line was changed or added.
                ParentList.ParentPurchaseToolItem.PurchaseOrder.Update()
            End If

            ' Assigned last and unconditionally, so the getter's fallback shows the most recent
            ' value even when no order exists.
            m_Qty_To_Order = value
        End Set

    End Property


    ''' <summary>
    ''' The margin is a fraction of the selling amount: (Amnt_NR − Cat_Cost_NR) / Amnt_NR. For
    ''' example, an amount of 20 with a cost of 15 gives 5 / 20 = 0.25.
    ''' </summary>
    Public ReadOnly Property Margin() As Decimal
        Get
            ' Returns 0 when the cost is missing, when the amount equals the cost, or when the
            ' amount is zero. The zero-amount check prevents dividing by zero. A missing amount
            ' also makes the condition false and yields 0.
            If Cat_Cost_NR IsNot Nothing AndAlso (Amnt_NR - Cat_Cost_NR) <> 0 AndAlso Amnt_NR <> 0 Then
                Dim CostDiff As Nullable(Of Decimal) = Amnt_NR - Cat_Cost_NR
                Dim Div As Nullable(Of Decimal) = CostDiff / Amnt_NR
                Return Div.Value
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Refreshes Order_Qty with the on-order quantity reported by the service for this item and
    ''' warehouse. Item_ID and Warehouse_ID must have values, since .Value on an empty nullable
    ''' throws.
    ''' </summary>
    Public Sub LoadOnOrderQty()
        ' A fresh client is taken from the DataManager for each call. When none is available, the
        ' method does nothing and Order_Qty keeps its old value.
        Dim Posbe As PosBeServiceClient = ParentList.DataManager.DataService

        If Posbe IsNot Nothing Then
            Try
                ' Assigned through the Order_Qty property, so a change in the quantity raises a
                ' change notification.
                Me.Order_Qty = Posbe.GetOnOrderQty(Item_ID.Value, Warehouse_ID.Value, ParentList.DataManager.UserAuth)
            Finally
                ' Closes the client in Finally, so the connection is released even when
                ' GetOnOrderQty throws. The exception still propagates to the caller.
                Posbe.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Calls the inherited LoadNew to set up a fresh object. GetClone uses this constructor for its
    ''' copies.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the backing fields directly, so no change notifications are raised and LoadNew is not
    ''' called. The Old and Org snapshots stay Nothing until BeginEdit or AcceptChanges fills them.
    ''' </summary>
    Public Sub New(ByVal nWarehouse_ID As Nullable(Of Decimal),
       ByVal nWarehouse_Name_TX As String,
       ByVal nItem_ID As Nullable(Of Decimal),
       ByVal nInventory As Nullable(Of Decimal),
       ByVal nOrder_Qty As Nullable(Of Decimal),
       ByVal nAvgCost As Nullable(Of Decimal),
       ByVal nCurrent_Min_Qty As Nullable(Of Decimal),
       ByVal nCurrent_Max_Qty As Nullable(Of Decimal),
       ByVal nLast_Cost As Nullable(Of Decimal),
       ByVal nLast_Receive_Dt As Nullable(Of Date),
       ByVal nMTD_Sold As Nullable(Of Decimal),
       ByVal nCat_Cost_NR As Nullable(Of Decimal),
       ByVal nAmnt_NR As Nullable(Of Decimal),
       ByVal nPart_ID As Nullable(Of Decimal),
       ByVal nVendorPartNo As String)
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Item_ID = nItem_ID
        m_Inventory = nInventory
        m_Order_Qty = nOrder_Qty
        m_AvgCost = nAvgCost
        m_Current_Min_Qty = nCurrent_Min_Qty
        m_Current_Max_Qty = nCurrent_Max_Qty
        m_Last_Cost = nLast_Cost
        m_Last_Receive_Dt = nLast_Receive_Dt
        m_MTD_Sold = nMTD_Sold
        m_Cat_Cost_NR = nCat_Cost_NR
        m_Amnt_NR = nAmnt_NR
        m_Part_ID = nPart_ID
        m_VendorPartNo = nVendorPartNo

    End Sub


    ''' <summary>
    ''' Friend, so code in the same assembly can set the owning collection directly. The setter code
    ''' in QtyToOrder reads this field as well as the ParentList property.
    ''' </summary>
    Friend m_ParentList As PurchaseToolWarehouseDtlCollection
    Public Property ParentList() As PurchaseToolWarehouseDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(value As PurchaseToolWarehouseDtlCollection)
            m_ParentList = value
        End Set
    End Property
    ''' <summary>
    ''' Makes the current values the accepted baseline that the Original properties return, then
    ''' lets the base class finish its own bookkeeping.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgInventory = m_Inventory
        m_OrgOrder_Qty = m_Order_Qty
        m_OrgAvgCost = m_AvgCost
        m_OrgCurrent_Min_Qty = m_Current_Min_Qty
        m_OrgCurrent_Max_Qty = m_Current_Max_Qty
        m_OrgLast_Cost = m_Last_Cost
        m_OrgLast_Receive_Dt = m_Last_Receive_Dt
        m_OrgMTD_Sold = m_MTD_Sold
        m_OrgCat_Cost_NR = m_Cat_Cost_NR
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgPart_ID = m_Part_ID
        m_OrgVendorPartNo = m_VendorPartNo
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Snapshots the current values for CancelEdit. The snapshot is taken only on the first call,
    ''' so repeated BeginEdit calls before a cancel do not overwrite it.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            ' Do the copy to the old object
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldItem_ID = m_Item_ID
            m_OldInventory = m_Inventory
            m_OldOrder_Qty = m_Order_Qty
            m_OldAvgCost = m_AvgCost
            m_OldCurrent_Min_Qty = m_Current_Min_Qty
            m_OldCurrent_Max_Qty = m_Current_Max_Qty
            m_OldLast_Cost = m_Last_Cost
            m_OldLast_Receive_Dt = m_Last_Receive_Dt
            m_OldMTD_Sold = m_MTD_Sold
            m_OldCat_Cost_NR = m_Cat_Cost_NR
            m_OldAmnt_NR = m_Amnt_NR
            m_OldPart_ID = m_Part_ID
            m_OldVendorPartNo = m_VendorPartNo
        End If
        ' Set on every call, including repeated ones, so CancelEdit knows a snapshot exists.
        m_Editing = True

    End Sub
    ''' <summary>
    ''' Restores the BeginEdit snapshot by field assignment, so no change notifications are raised
    ''' for the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Item_ID = m_OldItem_ID
            m_Inventory = m_OldInventory
            m_Order_Qty = m_OldOrder_Qty
            m_AvgCost = m_OldAvgCost
            m_Current_Min_Qty = m_OldCurrent_Min_Qty
            m_Current_Max_Qty = m_OldCurrent_Max_Qty
            m_Last_Cost = m_OldLast_Cost
            m_Last_Receive_Dt = m_OldLast_Receive_Dt
            m_MTD_Sold = m_OldMTD_Sold
            m_Cat_Cost_NR = m_OldCat_Cost_NR
            m_Amnt_NR = m_OldAmnt_NR
            m_Part_ID = m_OldPart_ID
            m_VendorPartNo = m_OldVendorPartNo
        End If
        ' A new object being cancelled is taken out of its owning collection. This check runs
        ' whether or not an edit was in progress.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared so that the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Identifier carried to and from the dto in both LoadDataFromDto and GetDto. GetClone does not
    ''' copy it.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the dto most recently loaded by LoadDataFromDto or built by GetDto.
    ''' </summary>
    Private m_Dto As dtoPurchaseToolWarehouseDtl

    ''' <summary>
    ''' Current values. The properties below read and write these fields, and they raise
    ''' notifications only when a value actually changes.
    ''' </summary>
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Inventory As Nullable(Of Decimal)
    Private m_Order_Qty As Nullable(Of Decimal)
    Private m_AvgCost As Nullable(Of Decimal)
    Private m_Current_Min_Qty As Nullable(Of Decimal)
    Private m_Current_Max_Qty As Nullable(Of Decimal)
    Private m_Last_Cost As Nullable(Of Decimal)
    Private m_Last_Receive_Dt As Nullable(Of DateTime)
    Private m_MTD_Sold As Nullable(Of Decimal)
    Private m_Cat_Cost_NR As Nullable(Of Decimal)
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_Part_ID As Nullable(Of Decimal)
    Private m_VendorPartNo As String

    ''' <summary>
    ''' Edit snapshot, written by BeginEdit and read back only by CancelEdit.
    ''' </summary>
    Private m_OldWarehouse_ID As Nullable(Of Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldInventory As Nullable(Of Decimal)
    Private m_OldOrder_Qty As Nullable(Of Decimal)
    Private m_OldAvgCost As Nullable(Of Decimal)
    Private m_OldCurrent_Min_Qty As Nullable(Of Decimal)
    Private m_OldCurrent_Max_Qty As Nullable(Of Decimal)
    Private m_OldLast_Cost As Nullable(Of Decimal)
    Private m_OldLast_Receive_Dt As Nullable(Of DateTime)
    Private m_OldMTD_Sold As Nullable(Of Decimal)
    Private m_OldCat_Cost_NR As Nullable(Of Decimal)
    Private m_OldAmnt_NR As Nullable(Of Decimal)
    Private m_OldPart_ID As Nullable(Of Decimal)
    Private m_OldVendorPartNo As String

    ''' <summary>
    ''' Accepted baseline, written only by AcceptChanges and exposed read-only through the Original
    ''' properties.
    ''' </summary>
    Private m_OrgWarehouse_ID As Nullable(Of Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgInventory As Nullable(Of Decimal)
    Private m_OrgOrder_Qty As Nullable(Of Decimal)
    Private m_OrgAvgCost As Nullable(Of Decimal)
    Private m_OrgCurrent_Min_Qty As Nullable(Of Decimal)
    Private m_OrgCurrent_Max_Qty As Nullable(Of Decimal)
    Private m_OrgLast_Cost As Nullable(Of Decimal)
    Private m_OrgLast_Receive_Dt As Nullable(Of DateTime)
    Private m_OrgMTD_Sold As Nullable(Of Decimal)
    Private m_OrgCat_Cost_NR As Nullable(Of Decimal)
    Private m_OrgAmnt_NR As Nullable(Of Decimal)
    Private m_OrgPart_ID As Nullable(Of Decimal)
    Private m_OrgVendorPartNo As String

    ''' <summary>
    ''' The getter returns Nothing for an empty field and otherwise the stored value. The same
    ''' pattern repeats for every nullable property below.
    ''' </summary>
    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            If m_Warehouse_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Warehouse_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Stores the value and notifies only when it changes: null to a value, a value to
            ' null, or one value to a different one. Assigning an equal value does nothing, and
            ' every nullable property below follows the same rule.
            If Value IsNot Nothing And m_Warehouse_ID Is Nothing Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID IsNot Nothing And Value Is Nothing Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value IsNot Nothing AndAlso m_Warehouse_ID IsNot Nothing AndAlso Value.Equals(m_Warehouse_ID) = False Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property


    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal Value As String)
            ' String properties treat Nothing and the empty string as the same value. Assigning ""
            ' over Nothing, or Nothing over "", is ignored and raises no notification.
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Warehouse_Name_TX) = True Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf String.IsNullOrEmpty(m_Warehouse_Name_TX) = False And (String.IsNullOrEmpty(Value) = True) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Warehouse_Name_TX) = False AndAlso Value.Equals(m_Warehouse_Name_TX) = False Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' PkId returns this value, so Item_ID also serves as the object's key.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If m_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID IsNot Nothing And Value Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value IsNot Nothing AndAlso m_Item_ID IsNot Nothing AndAlso Value.Equals(m_Item_ID) = False Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property


    Public Property Inventory() As Nullable(Of Decimal)
        Get
            If m_Inventory Is Nothing Then
                Return Nothing
            Else
                Return m_Inventory.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Inventory Is Nothing Then
                m_Inventory = Value
                NotifyPropertyChanged("Inventory")
            ElseIf m_Inventory IsNot Nothing And Value Is Nothing Then
                m_Inventory = Value
                NotifyPropertyChanged("Inventory")
            ElseIf Value IsNot Nothing AndAlso m_Inventory IsNot Nothing AndAlso Value.Equals(m_Inventory) = False Then
                m_Inventory = Value
                NotifyPropertyChanged("Inventory")
            End If
        End Set
    End Property


    Public Property Order_Qty() As Nullable(Of Decimal)
        Get
            If m_Order_Qty Is Nothing Then
                Return Nothing
            Else
                Return m_Order_Qty.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Order_Qty Is Nothing Then
                m_Order_Qty = Value
                NotifyPropertyChanged("Order_Qty")
            ElseIf m_Order_Qty IsNot Nothing And Value Is Nothing Then
                m_Order_Qty = Value
                NotifyPropertyChanged("Order_Qty")
            ElseIf Value IsNot Nothing AndAlso m_Order_Qty IsNot Nothing AndAlso Value.Equals(m_Order_Qty) = False Then
                m_Order_Qty = Value
                NotifyPropertyChanged("Order_Qty")
            End If
        End Set
    End Property


    Public Property AvgCost() As Nullable(Of Decimal)
        Get
            If m_AvgCost Is Nothing Then
                Return Nothing
            Else
                Return m_AvgCost.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_AvgCost Is Nothing Then
                m_AvgCost = Value
                NotifyPropertyChanged("AvgCost")
            ElseIf m_AvgCost IsNot Nothing And Value Is Nothing Then
                m_AvgCost = Value
                NotifyPropertyChanged("AvgCost")
            ElseIf Value IsNot Nothing AndAlso m_AvgCost IsNot Nothing AndAlso Value.Equals(m_AvgCost) = False Then
                m_AvgCost = Value
                NotifyPropertyChanged("AvgCost")
            End If
        End Set
    End Property


    Public Property Current_Min_Qty() As Nullable(Of Decimal)
        Get
            If m_Current_Min_Qty Is Nothing Then
                Return Nothing
            Else
                Return m_Current_Min_Qty.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Current_Min_Qty Is Nothing Then
                m_Current_Min_Qty = Value
                NotifyPropertyChanged("Current_Min_Qty")
            ElseIf m_Current_Min_Qty IsNot Nothing And Value Is Nothing Then
                m_Current_Min_Qty = Value
                NotifyPropertyChanged("Current_Min_Qty")
            ElseIf Value IsNot Nothing AndAlso m_Current_Min_Qty IsNot Nothing AndAlso Value.Equals(m_Current_Min_Qty) = False Then
                m_Current_Min_Qty = Value
                NotifyPropertyChanged("Current_Min_Qty")
            End If
        End Set
    End Property


    Public Property Current_Max_Qty() As Nullable(Of Decimal)
        Get
            If m_Current_Max_Qty Is Nothing Then
                Return Nothing
            Else
                Return m_Current_Max_Qty.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Current_Max_Qty Is Nothing Then
                m_Current_Max_Qty = Value
                NotifyPropertyChanged("Current_Max_Qty")
            ElseIf m_Current_Max_Qty IsNot Nothing And Value Is Nothing Then
                m_Current_Max_Qty = Value
                NotifyPropertyChanged("Current_Max_Qty")
            ElseIf Value IsNot Nothing AndAlso m_Current_Max_Qty IsNot Nothing AndAlso Value.Equals(m_Current_Max_Qty) = False Then
                m_Current_Max_Qty = Value
                NotifyPropertyChanged("Current_Max_Qty")
            End If
        End Set
    End Property


    Public Property Last_Cost() As Nullable(Of Decimal)
        Get
            If m_Last_Cost Is Nothing Then
                Return Nothing
            Else
                Return m_Last_Cost.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Last_Cost Is Nothing Then
                m_Last_Cost = Value
                NotifyPropertyChanged("Last_Cost")
            ElseIf m_Last_Cost IsNot Nothing And Value Is Nothing Then
                m_Last_Cost = Value
                NotifyPropertyChanged("Last_Cost")
            ElseIf Value IsNot Nothing AndAlso m_Last_Cost IsNot Nothing AndAlso Value.Equals(m_Last_Cost) = False Then
                m_Last_Cost = Value
                NotifyPropertyChanged("Last_Cost")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Uses the same change-only notification rule as the decimal properties, applied to a nullable
    ''' date.
    ''' </summary>
    Public Property Last_Receive_Dt() As Nullable(Of Date)
        Get
            If m_Last_Receive_Dt Is Nothing Then
                Return Nothing
            Else
                Return m_Last_Receive_Dt.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value IsNot Nothing And m_Last_Receive_Dt Is Nothing Then
                m_Last_Receive_Dt = Value
                NotifyPropertyChanged("Last_Receive_Dt")
            ElseIf m_Last_Receive_Dt IsNot Nothing And Value Is Nothing Then
                m_Last_Receive_Dt = Value
                NotifyPropertyChanged("Last_Receive_Dt")
            ElseIf Value IsNot Nothing AndAlso m_Last_Receive_Dt IsNot Nothing AndAlso Value.Equals(m_Last_Receive_Dt) = False Then
                m_Last_Receive_Dt = Value
                NotifyPropertyChanged("Last_Receive_Dt")
            End If
        End Set
    End Property


    Public Property MTD_Sold() As Nullable(Of Decimal)
        Get
            If m_MTD_Sold Is Nothing Then
                Return Nothing
            Else
                Return m_MTD_Sold.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_MTD_Sold Is Nothing Then
                m_MTD_Sold = Value
                NotifyPropertyChanged("MTD_Sold")
            ElseIf m_MTD_Sold IsNot Nothing And Value Is Nothing Then
                m_MTD_Sold = Value
                NotifyPropertyChanged("MTD_Sold")
            ElseIf Value IsNot Nothing AndAlso m_MTD_Sold IsNot Nothing AndAlso Value.Equals(m_MTD_Sold) = False Then
                m_MTD_Sold = Value
                NotifyPropertyChanged("MTD_Sold")
            End If
        End Set
    End Property


    Public Property Cat_Cost_NR() As Nullable(Of Decimal)
        Get
            If m_Cat_Cost_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Cat_Cost_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Cat_Cost_NR Is Nothing Then
                m_Cat_Cost_NR = Value
                NotifyPropertyChanged("Cat_Cost_NR")
            ElseIf m_Cat_Cost_NR IsNot Nothing And Value Is Nothing Then
                m_Cat_Cost_NR = Value
                NotifyPropertyChanged("Cat_Cost_NR")
            ElseIf Value IsNot Nothing AndAlso m_Cat_Cost_NR IsNot Nothing AndAlso Value.Equals(m_Cat_Cost_NR) = False Then
                m_Cat_Cost_NR = Value
                NotifyPropertyChanged("Cat_Cost_NR")
            End If
        End Set
    End Property


    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            If m_Amnt_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Amnt_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Amnt_NR Is Nothing Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR IsNot Nothing And Value Is Nothing Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf Value IsNot Nothing AndAlso m_Amnt_NR IsNot Nothing AndAlso Value.Equals(m_Amnt_NR) = False Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property


    Public Property Part_ID() As Nullable(Of Decimal)
        Get
            If m_Part_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Part_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value IsNot Nothing And m_Part_ID Is Nothing Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            ElseIf m_Part_ID IsNot Nothing And Value Is Nothing Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            ElseIf Value IsNot Nothing AndAlso m_Part_ID IsNot Nothing AndAlso Value.Equals(m_Part_ID) = False Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the same null-or-empty rule as Warehouse_Name_TX. The QtyToOrder setter copies this
    ''' value into new purchase order lines.
    ''' </summary>
    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_VendorPartNo) = True Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf String.IsNullOrEmpty(m_VendorPartNo) = False And (String.IsNullOrEmpty(Value) = True) Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_VendorPartNo) = False AndAlso Value.Equals(m_VendorPartNo) = False Then
                m_VendorPartNo = Value
                NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Returns Nothing until AcceptChanges has run, for example after the parameterized constructor
    ''' or after LoadDataFromDto called with Accept False.
    ''' </summary>
    Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property


    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property


    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property


    Public ReadOnly Property OriginalInventory() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory
        End Get
    End Property


    Public ReadOnly Property OriginalOrder_Qty() As Nullable(Of Decimal)
        Get
            Return m_OrgOrder_Qty
        End Get
    End Property


    Public ReadOnly Property OriginalAvgCost() As Nullable(Of Decimal)
        Get
            Return m_OrgAvgCost
        End Get
    End Property


    Public ReadOnly Property OriginalCurrent_Min_Qty() As Nullable(Of Decimal)
        Get
            Return m_OrgCurrent_Min_Qty
        End Get
    End Property


    Public ReadOnly Property OriginalCurrent_Max_Qty() As Nullable(Of Decimal)
        Get
            Return m_OrgCurrent_Max_Qty
        End Get
    End Property


    Public ReadOnly Property OriginalLast_Cost() As Nullable(Of Decimal)
        Get
            Return m_OrgLast_Cost
        End Get
    End Property


    Public ReadOnly Property OriginalLast_Receive_Dt() As Nullable(Of Date)
        Get
            Return m_OrgLast_Receive_Dt
        End Get
    End Property


    Public ReadOnly Property OriginalMTD_Sold() As Nullable(Of Decimal)
        Get
            Return m_OrgMTD_Sold
        End Get
    End Property


    Public ReadOnly Property OriginalCat_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCat_Cost_NR
        End Get
    End Property


    Public ReadOnly Property OriginalAmnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property


    Public ReadOnly Property OriginalPart_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgPart_ID
        End Get
    End Property


    Public ReadOnly Property OriginalVendorPartNo() As String
        Get
            Return m_OrgVendorPartNo
        End Get
    End Property

    ''' <summary>
    ''' The key is the item alone, so warehouse rows for the same item return equal keys.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Item_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads the dto and accepts it as the baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoPurchaseToolWarehouseDtl)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Assigns through the public properties inside StartDataLoad and EndDataLoad. The dto
    ''' reference is kept in m_Dto.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoPurchaseToolWarehouseDtl, ByVal Accept As Boolean)
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Item_ID = dto.Item_ID
        Me.Inventory = dto.Inventory
        Me.Order_Qty = dto.Order_Qty
        Me.AvgCost = dto.AvgCost
        Me.Current_Min_Qty = dto.Current_Min_Qty
        Me.Current_Max_Qty = dto.Current_Max_Qty
        Me.Last_Cost = dto.Last_Cost
        Me.Last_Receive_Dt = dto.Last_Receive_Dt
        Me.MTD_Sold = dto.MTD_Sold
        Me.Cat_Cost_NR = dto.Cat_Cost_NR
        Me.Amnt_NR = dto.Amnt_NR
        Me.Part_ID = dto.Part_ID
        Me.VendorPartNo = dto.VendorPartNo
        Me.EndDataLoad()
        ' With Accept True, the loaded values become the Original baseline. With False, the
        ' baseline keeps its earlier values.
        If Accept Then AcceptChanges()
        ' Child dto loading runs after the accept step, whether or not Accept is set.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and stores it in m_Dto, replacing any dto kept by an earlier
    ''' load.
    ''' </summary>
    Public Function GetDto() As dtoPurchaseToolWarehouseDtl
        m_Dto = New dtoPurchaseToolWarehouseDtl
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' The flags are exclusive: an inserted object reports only IsInserted, and HasChanges is
        ' set only for objects that were not inserted.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Warehouse_ID = Me.Warehouse_ID
        m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Inventory = Me.Inventory
        m_Dto.Order_Qty = Me.Order_Qty
        m_Dto.AvgCost = Me.AvgCost
        m_Dto.Current_Min_Qty = Me.Current_Min_Qty
        m_Dto.Current_Max_Qty = Me.Current_Max_Qty
        m_Dto.Last_Cost = Me.Last_Cost
        m_Dto.Last_Receive_Dt = Me.Last_Receive_Dt
        m_Dto.MTD_Sold = Me.MTD_Sold
        m_Dto.Cat_Cost_NR = Me.Cat_Cost_NR
        m_Dto.Amnt_NR = Me.Amnt_NR
        m_Dto.Part_ID = Me.Part_ID
        m_Dto.VendorPartNo = Me.VendorPartNo
        ' Child dtos are gathered after the scalar fields are copied.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the data fields into a new object through its property setters. ParentList, DtoGUID,
    ''' the cached QtyToOrder value and the Original baseline are not copied, so the clone has no
    ''' owning collection until one is assigned.
    ''' </summary>
    Public Function GetClone() As PurchaseToolWarehouseDtl
        Dim dtl As New PurchaseToolWarehouseDtl

        dtl.Warehouse_ID = Me.Warehouse_ID
        dtl.Warehouse_Name_TX = Me.Warehouse_Name_TX
        dtl.Item_ID = Me.Item_ID
        dtl.Inventory = Me.Inventory
        dtl.Order_Qty = Me.Order_Qty
        dtl.AvgCost = Me.AvgCost
        dtl.Current_Min_Qty = Me.Current_Min_Qty
        dtl.Current_Max_Qty = Me.Current_Max_Qty
        dtl.Last_Cost = Me.Last_Cost
        dtl.Last_Receive_Dt = Me.Last_Receive_Dt
        dtl.MTD_Sold = Me.MTD_Sold
        dtl.Cat_Cost_NR = Me.Cat_Cost_NR
        dtl.Amnt_NR = Me.Amnt_NR
        dtl.Part_ID = Me.Part_ID
        dtl.VendorPartNo = Me.VendorPartNo
        Return dtl
    End Function

End Class
