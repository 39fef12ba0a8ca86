Option Explicit On
Option Infer Off
Option Strict On

Imports GalriVik
Imports GalriVik.BaseBizDataObject

Imports PosCommon

Partial Public Class V_InventoryLocatorWarehouse
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' m_Dto holds the DTO last passed to LoadDataFromDto or built by GetDto.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_Dto As dtoV_InventoryLocatorWarehouse

    ''' <summary>
    ''' Current values, changed through the properties so that change notices are raised.
    ''' </summary>
    Private m_Warehouse_ID As Decimal?
    ''' <summary>
    ''' The sixteen current-value fields have Old and Org twins below, in the same order. A new
    ''' field must be added to all three groups and to every method that copies them: the field
    ''' constructor, AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone.
    ''' Otherwise that value is left out of rollback, originals, DTOs or clones.
    ''' </summary>
    Private m_Warehouse_Name_TX As String
    ''' <summary>
    ''' Item_ID is the only value PkId reads. Warehouse_ID and the other fields can change without
    ''' changing the key the object reports.
    ''' </summary>
    Private m_Item_ID As Decimal?
    Private m_Inventory As Decimal?
    Private m_Invoice_Qty As Decimal?
    Private m_Order_Qty As Decimal?
    ''' <summary>
    ''' Ship_DT and Product_Exp_DT are the only Date? fields. Their setters compare by ticks, while
    ''' the Decimal? setters compare numeric values, where scale is ignored.
    ''' </summary>
    Private m_Ship_DT As Date?
    Private m_Product_Exp_DT As Date?
    Private m_Current_Min_Qty As Decimal?
    Private m_Current_Max_Qty As Decimal?
    Private m_PO_BackOrdered_NR As Decimal?
    Private m_Current_Min_Order_Qty_NR As Decimal?
    Private m_Current_Order_Multiplier_NR As Decimal?
    Private m_Skid_NR As Decimal?
    ''' <summary>
    ''' This field and m_Warehouse_Name_TX are the two String fields. Either can end up holding
    ''' Nothing or "". Through the setters, "" is stored only when it replaces non-empty text, never
    ''' when it replaces Nothing.
    ''' </summary>
    Private m_Primary_Warehouse_YN As String
    Private m_Case_Qty_NR As Decimal?
    ''' <summary>
    ''' Edit snapshot, filled by BeginEdit and written back by CancelEdit.
    ''' </summary>
    Private m_OldWarehouse_ID As Decimal?
    ''' <summary>
    ''' In this class, CancelEdit reads these fields only while m_Editing is True. Only BeginEdit
    ''' sets that flag here, and it fills the snapshot first when no edit is open. So values left
    ''' over from a cancelled edit are not restored again without a new BeginEdit.
    ''' </summary>
    Private m_OldWarehouse_Name_TX As String
    Private m_OldItem_ID As Decimal?
    Private m_OldInventory As Decimal?
    Private m_OldInvoice_Qty As Decimal?
    Private m_OldOrder_Qty As Decimal?
    Private m_OldShip_DT As Date?
    Private m_OldProduct_Exp_DT As Date?
    Private m_OldCurrent_Min_Qty As Decimal?
    Private m_OldCurrent_Max_Qty As Decimal?
    Private m_OldPO_BackOrdered_NR As Decimal?
    Private m_OldCurrent_Min_Order_Qty_NR As Decimal?
    Private m_OldCurrent_Order_Multiplier_NR As Decimal?
    Private m_OldSkid_NR As Decimal?
    Private m_OldPrimary_Warehouse_YN As String
    Private m_OldCase_Qty_NR As Decimal?
    ''' <summary>
    ''' Accepted values, set only by AcceptChanges and read through the Original* properties.
    ''' </summary>
    Private m_OrgWarehouse_ID As Decimal?
    ''' <summary>
    ''' Nothing in this class compares the Org fields with the current ones. A caller that wants to
    ''' see what moved since the last accept compares each Original* property with its current
    ''' property.
    ''' </summary>
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgItem_ID As Decimal?
    Private m_OrgInventory As Decimal?
    Private m_OrgInvoice_Qty As Decimal?
    Private m_OrgOrder_Qty As Decimal?
    Private m_OrgShip_DT As Date?
    Private m_OrgProduct_Exp_DT As Date?
    Private m_OrgCurrent_Min_Qty As Decimal?
    Private m_OrgCurrent_Max_Qty As Decimal?
    Private m_OrgPO_BackOrdered_NR As Decimal?
    Private m_OrgCurrent_Min_Order_Qty_NR As Decimal?
    Private m_OrgCurrent_Order_Multiplier_NR As Decimal?
    Private m_OrgSkid_NR As Decimal?
    Private m_OrgPrimary_Warehouse_YN As String
    Private m_OrgCase_Qty_NR As Decimal?
    ''' <summary>
    ''' CancelEdit removes a new object from this list. When it is Nothing, no removal happens.
    ''' </summary>
    Friend m_ParentList As V_InventoryLocatorWarehouseCollection

    ''' <summary>
    ''' GetClone uses this constructor, so a clone goes through LoadNew before any of its values are
    ''' set.
    ''' </summary>
    Public Sub New()
        ' LoadNew runs only here, not in the constructor that takes field values.
        LoadNew()
    End Sub

    ''' <summary>
    ''' This constructor sets the fields directly, so no change notices are raised. It does not
    ''' call LoadNew and leaves DtoGUID unset. The Original* properties stay Nothing until
    ''' AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nWarehouse_ID As Decimal?, ByVal nWarehouse_Name_TX As String, ByVal nItem_ID As Decimal?, ByVal nInventory As Decimal?, ByVal nInvoice_Qty As Decimal?, ByVal nOrder_Qty As Decimal?, ByVal nShip_DT As Date?, ByVal nProduct_Exp_DT As Date?, ByVal nCurrent_Min_Qty As Decimal?, ByVal nCurrent_Max_Qty As Decimal?, ByVal nPO_BackOrdered_NR As Decimal?, ByVal nCurrent_Min_Order_Qty_NR As Decimal?, ByVal nCurrent_Order_Multiplier_NR As Decimal?, ByVal nSkid_NR As Decimal?, ByVal nPrimary_Warehouse_YN As String, ByVal nCase_Qty_NR As Decimal?)
        ' Each argument is stored exactly as passed, including Nothing, "" and a decimal's scale,
        ' because the setters' equality tests are not involved.
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Item_ID = nItem_ID
        m_Inventory = nInventory
        m_Invoice_Qty = nInvoice_Qty
        m_Order_Qty = nOrder_Qty
        m_Ship_DT = nShip_DT
        m_Product_Exp_DT = nProduct_Exp_DT
        m_Current_Min_Qty = nCurrent_Min_Qty
        m_Current_Max_Qty = nCurrent_Max_Qty
        m_PO_BackOrdered_NR = nPO_BackOrdered_NR
        m_Current_Min_Order_Qty_NR = nCurrent_Min_Order_Qty_NR
        m_Current_Order_Multiplier_NR = nCurrent_Order_Multiplier_NR
        m_Skid_NR = nSkid_NR
        m_Primary_Warehouse_YN = nPrimary_Warehouse_YN
        m_Case_Qty_NR = nCase_Qty_NR
    End Sub

    ''' <summary>
    ''' CancelEdit reads the same field through m_ParentList. Setting it only records the reference
    ''' and does not add the object to that list. Setting it to Nothing means cancelling a new
    ''' object removes it from no list.
    ''' </summary>
    Public Property ParentList As V_InventoryLocatorWarehouseCollection
        Get
            ParentList = m_ParentList
        End Get
        Set(ByVal value As V_InventoryLocatorWarehouseCollection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' The current values are copied into the originals that the Original* properties report,
    ''' before the base class runs its own accept step.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Worked case: with Inventory 10, AcceptChanges makes OriginalInventory 10. A later
        ' Inventory = 12 gives Inventory 12 while OriginalInventory stays 10 until the next
        ' AcceptChanges. The originals are written before MyBase.AcceptChanges is called.
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgInventory = m_Inventory
        m_OrgInvoice_Qty = m_Invoice_Qty
        m_OrgOrder_Qty = m_Order_Qty
        m_OrgShip_DT = m_Ship_DT
        m_OrgProduct_Exp_DT = m_Product_Exp_DT
        m_OrgCurrent_Min_Qty = m_Current_Min_Qty
        m_OrgCurrent_Max_Qty = m_Current_Max_Qty
        m_OrgPO_BackOrdered_NR = m_PO_BackOrdered_NR
        m_OrgCurrent_Min_Order_Qty_NR = m_Current_Min_Order_Qty_NR
        m_OrgCurrent_Order_Multiplier_NR = m_Current_Order_Multiplier_NR
        m_OrgSkid_NR = m_Skid_NR
        m_OrgPrimary_Warehouse_YN = m_Primary_Warehouse_YN
        m_OrgCase_Qty_NR = m_Case_Qty_NR
        ' The Old snapshot and m_Editing are not touched here. If an edit is still open after an
        ' accept, CancelEdit goes back to the BeginEdit values, even though they now differ from
        ' the originals.
        MyBase.AcceptChanges()
    End Sub


    ''' <summary>
    ''' Worked case of nesting: Inventory 5, BeginEdit, set 7, BeginEdit, set 9, then CancelEdit.
    ''' Inventory becomes 5, because the second BeginEdit found m_Editing already True and kept the
    ''' first snapshot.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        ' Only the first BeginEdit of an open edit takes the snapshot. Later calls keep it, so
        ' CancelEdit returns to the state before the outermost BeginEdit, not before the
        ' latest call.
        If (Not m_Editing) Then

            ' The snapshot copies fields, not properties, so taking it raises no change notices
            ' and does not run the getters.
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldItem_ID = m_Item_ID
            m_OldInventory = m_Inventory
            m_OldInvoice_Qty = m_Invoice_Qty
            m_OldOrder_Qty = m_Order_Qty
            m_OldShip_DT = m_Ship_DT
            m_OldProduct_Exp_DT = m_Product_Exp_DT
            m_OldCurrent_Min_Qty = m_Current_Min_Qty
            m_OldCurrent_Max_Qty = m_Current_Max_Qty
            m_OldPO_BackOrdered_NR = m_PO_BackOrdered_NR
            m_OldCurrent_Min_Order_Qty_NR = m_Current_Min_Order_Qty_NR
            m_OldCurrent_Order_Multiplier_NR = m_Current_Order_Multiplier_NR
            m_OldSkid_NR = m_Skid_NR
            m_OldPrimary_Warehouse_YN = m_Primary_Warehouse_YN
            m_OldCase_Qty_NR = m_Case_Qty_NR
        End If

        ' The flag is set on every call, whether or not a snapshot was just taken. In this class
        ' only CancelEdit sets it back to False.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' CancelEdit restores only the sixteen data fields. DtoGUID and IsDeleted are not part of the
    ''' snapshot and keep their current values. The Org fields are left alone, so Original* still
    ''' reports the last accept.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        ' The rollback writes the fields directly, not through the properties, so no change
        ' notices are raised for the restored values.
        If (m_Editing) Then

            ' Worked case: Warehouse_Name_TX is "North" at BeginEdit and is then set to "South".
            ' This line puts "North" back without running the string setter's Nothing-versus-""
            ' rule.
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Item_ID = m_OldItem_ID
            m_Inventory = m_OldInventory
            m_Invoice_Qty = m_OldInvoice_Qty
            m_Order_Qty = m_OldOrder_Qty
            m_Ship_DT = m_OldShip_DT
            m_Product_Exp_DT = m_OldProduct_Exp_DT
            m_Current_Min_Qty = m_OldCurrent_Min_Qty
            m_Current_Max_Qty = m_OldCurrent_Max_Qty
            m_PO_BackOrdered_NR = m_OldPO_BackOrdered_NR
            m_Current_Min_Order_Qty_NR = m_OldCurrent_Min_Order_Qty_NR
            m_Current_Order_Multiplier_NR = m_OldCurrent_Order_Multiplier_NR
            m_Skid_NR = m_OldSkid_NR
            m_Primary_Warehouse_YN = m_OldPrimary_Warehouse_YN
            m_Case_Qty_NR = m_OldCase_Qty_NR
        End If

        ' This runs whether or not an edit was open. Cancelling an object still flagged as new
        ' always takes it out of its parent list when one is set, after any rollback above.
        If (m_NewObject And m_ParentList IsNot Nothing) Then m_ParentList.Remove(Me)
        ' The flag is cleared even when no edit was open. A second CancelEdit in a row does no
        ' rollback, but its parent-list test runs again on every call.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' DtoGUID is copied in by LoadDataFromDto and out by GetDto, and GetClone gives the copy a new
    ''' Guid. Its setter raises no change notice, unlike the data properties.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            DtoGUID = m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns Nothing for an empty field; otherwise it returns a new Decimal? holding
    ''' the same value, which is the same result as reading the field. Decimal? is a value type, so
    ''' a caller cannot alter the field through the returned value. Every nullable getter below
    ''' follows this pattern.
    ''' </summary>
    Public Property Warehouse_ID As Decimal?
        Get
            If Not m_Warehouse_ID.HasValue Then
                Warehouse_ID = CType(Nothing, Decimal?)
            Else
                Warehouse_ID = New Decimal?(CType(m_Warehouse_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)

            ' The three branches cover Nothing to a value, a value to Nothing, and one value to a
            ' different value. And evaluates both operands, but each is only a HasValue test. When
            ' both sides are Nothing, control reaches the Equals test on an empty nullable, which
            ' returns True for a Nothing argument, so nothing is stored or notified.
            If (value IsNot Nothing And m_Warehouse_ID Is Nothing) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (m_Warehouse_ID IsNot Nothing And value Is Nothing) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (Not value.Equals(m_Warehouse_ID)) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    Public Property Warehouse_Name_TX As String
        Get
            ' The stored reference is returned as is. On read, Nothing and "" stay distinct even
            ' though the setter treats them as equal.
            Warehouse_Name_TX = m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)

            ' Nothing and "" are treated as the same value, so moving between them neither
            ' stores nor notifies. Non-empty values are compared ordinally and
            ' case-sensitively, so "a" to "A" counts as a change.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Name_TX)) Then
                ' First branch, old value empty: Nothing to "Main" stores "Main" and notifies. A
                ' value made only of spaces is not empty under IsNullOrEmpty, so it counts as text
                ' here.
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(value)) Then
                ' Second branch, old value has text: the new empty value is stored exactly as
                ' given. "Main" to "" leaves "", and "Main" to Nothing leaves Nothing.
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX)) Then

                ' This is reached only when both sides have text. "Main" to "main" stores and
                ' notifies, and "Main" to "Main" does nothing.
                If (Not value.Equals(m_Warehouse_Name_TX)) Then
                    m_Warehouse_Name_TX = value
                    NotifyPropertyChanged("Warehouse_Name_TX")
                End If
            End If
        End Set
    End Property

    Public Property Item_ID As Decimal?
        Get
            If Not m_Item_ID.HasValue Then
                Item_ID = CType(Nothing, Decimal?)
            Else
                Item_ID = New Decimal?(CType(m_Item_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)

            ' PkId reads this property, so changing Item_ID changes the key the object
            ' reports.
            If (value IsNot Nothing And m_Item_ID Is Nothing) Then
                m_Item_ID = value
                ' Only an "Item_ID" notice is raised here. No separate notice is raised for PkId,
                ' although its value changes with this field.
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID IsNot Nothing And value Is Nothing) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Not value.Equals(m_Item_ID)) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Inventory As Decimal?
        Get
            If Not m_Inventory.HasValue Then
                Inventory = CType(Nothing, Decimal?)
            Else
                Inventory = New Decimal?(CType(m_Inventory.Value, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)

            ' Same three-way test as Warehouse_ID. Worked case: Inventory 10 set to Nothing takes
            ' the second branch, stores Nothing and raises "Inventory".
            If (value IsNot Nothing And m_Inventory Is Nothing) Then
                m_Inventory = value
                NotifyPropertyChanged("Inventory")
            ElseIf (m_Inventory IsNot Nothing And value Is Nothing) Then
                m_Inventory = value
                NotifyPropertyChanged("Inventory")
            ElseIf (Not value.Equals(m_Inventory)) Then
                m_Inventory = value
                NotifyPropertyChanged("Inventory")
            End If
        End Set
    End Property

    Public Property Invoice_Qty As Decimal?
        Get
            If Not m_Invoice_Qty.HasValue Then
                Invoice_Qty = CType(Nothing, Decimal?)
            Else
                Invoice_Qty = New Decimal?(CType(m_Invoice_Qty.Value, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)

            If (value IsNot Nothing And m_Invoice_Qty Is Nothing) Then
                m_Invoice_Qty = value
                ' Each setter passes its own property name as a string literal. Renaming a
                ' property means renaming that string too, or the notice will carry the old name.
                NotifyPropertyChanged("Invoice_Qty")
            ElseIf (m_Invoice_Qty IsNot Nothing And value Is Nothing) Then
                m_Invoice_Qty = value
                NotifyPropertyChanged("Invoice_Qty")
            ElseIf (Not value.Equals(m_Invoice_Qty)) Then
                m_Invoice_Qty = value
                NotifyPropertyChanged("Invoice_Qty")
            End If
        End Set
    End Property

    Public Property Order_Qty As Decimal?
        Get
            If Not m_Order_Qty.HasValue Then
                Order_Qty = CType(Nothing, Decimal?)
            Else
                Order_Qty = New Decimal?(CType(m_Order_Qty.Value, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)

            If (value IsNot Nothing And m_Order_Qty Is Nothing) Then
                m_Order_Qty = value
                NotifyPropertyChanged("Order_Qty")
            ElseIf (m_Order_Qty IsNot Nothing And value Is Nothing) Then
                m_Order_Qty = value
                NotifyPropertyChanged("Order_Qty")
            ElseIf (Not value.Equals(m_Order_Qty)) Then
                m_Order_Qty = value
                NotifyPropertyChanged("Order_Qty")
            End If
        End Set
    End Property

    Public Property Ship_DT As Date?
        Get
            If Not m_Ship_DT.HasValue Then
                Ship_DT = CType(Nothing, Date?)
            Else
                Ship_DT = New Date?(CType(m_Ship_DT.Value, Date))
            End If
        End Get
        Set(ByVal value As Date?)

            ' Dates compare by ticks only. A value that differs from the stored one only in
            ' DateTimeKind is not taken and raises no notice.
            If (value IsNot Nothing And m_Ship_DT Is Nothing) Then
                ' Worked case: with Ship_DT empty, any date takes the first branch and is stored.
                ' Setting the same date again reaches the Equals test, compares equal, and raises
                ' nothing.
                m_Ship_DT = value
                NotifyPropertyChanged("Ship_DT")
            ElseIf (m_Ship_DT IsNot Nothing And value Is Nothing) Then
                m_Ship_DT = value
                NotifyPropertyChanged("Ship_DT")
            ElseIf (Not value.Equals(m_Ship_DT)) Then
                m_Ship_DT = value
                NotifyPropertyChanged("Ship_DT")
            End If
        End Set
    End Property

    Public Property Product_Exp_DT As Date?
        Get
            If Not m_Product_Exp_DT.HasValue Then
                Product_Exp_DT = CType(Nothing, Date?)
            Else
                Product_Exp_DT = New Date?(CType(m_Product_Exp_DT.Value, Date))
            End If
        End Get
        Set(ByVal value As Date?)

            ' Same tick-only comparison as Ship_DT. A change of DateTimeKind alone is not
            ' stored.
            If (value IsNot Nothing And m_Product_Exp_DT Is Nothing) Then
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf (m_Product_Exp_DT IsNot Nothing And value Is Nothing) Then
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf (Not value.Equals(m_Product_Exp_DT)) Then
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            End If
        End Set
    End Property

    Public Property Current_Min_Qty As Decimal?
        Get
            If Not m_Current_Min_Qty.HasValue Then
                Current_Min_Qty = CType(Nothing, Decimal?)
            Else
                Current_Min_Qty = New Decimal?(CType(m_Current_Min_Qty.Value, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)

            ' No rule ties Current_Min_Qty to Current_Max_Qty. Either may be set above the other,
            ' and both are stored as given.
            If (value IsNot Nothing And m_Current_Min_Qty Is Nothing) Then
                m_Current_Min_Qty = value
                NotifyPropertyChanged("Current_Min_Qty")
            ElseIf (m_Current_Min_Qty IsNot Nothing And value Is Nothing) Then
                m_Current_Min_Qty = value
                NotifyPropertyChanged("Current_Min_Qty")
            ElseIf (Not value.Equals(m_Current_Min_Qty)) Then
                m_Current_Min_Qty = value
                NotifyPropertyChanged("Current_Min_Qty")
            End If
        End Set
    End Property

    Public Property Current_Max_Qty As Decimal?
        Get
            If Not m_Current_Max_Qty.HasValue Then
                Current_Max_Qty = CType(Nothing, Decimal?)
            Else
                Current_Max_Qty = New Decimal?(CType(m_Current_Max_Qty.Value, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)

            If (value IsNot Nothing And m_Current_Max_Qty Is Nothing) Then
                m_Current_Max_Qty = value
                NotifyPropertyChanged("Current_Max_Qty")
            ElseIf (m_Current_Max_Qty IsNot Nothing And value Is Nothing) Then
                m_Current_Max_Qty = value
                NotifyPropertyChanged("Current_Max_Qty")
            ElseIf (Not value.Equals(m_Current_Max_Qty)) Then
                m_Current_Max_Qty = value
                NotifyPropertyChanged("Current_Max_Qty")
            End If
        End Set
    End Property

    Public Property PO_BackOrdered_NR As Decimal?
        Get
            If Not m_PO_BackOrdered_NR.HasValue Then
                PO_BackOrdered_NR = CType(Nothing, Decimal?)
            Else
                PO_BackOrdered_NR = New Decimal?(CType(m_PO_BackOrdered_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)

            ' No range check is made, so zero and negative values are stored like any other
            ' change.
            If (value IsNot Nothing And m_PO_BackOrdered_NR Is Nothing) Then
                m_PO_BackOrdered_NR = value
                NotifyPropertyChanged("PO_BackOrdered_NR")
            ElseIf (m_PO_BackOrdered_NR IsNot Nothing And value Is Nothing) Then
                m_PO_BackOrdered_NR = value
                NotifyPropertyChanged("PO_BackOrdered_NR")
            ElseIf (Not value.Equals(m_PO_BackOrdered_NR)) Then
                m_PO_BackOrdered_NR = value
                NotifyPropertyChanged("PO_BackOrdered_NR")
            End If
        End Set
    End Property

    Public Property Current_Min_Order_Qty_NR As Decimal?
        Get
            If Not m_Current_Min_Order_Qty_NR.HasValue Then
                Current_Min_Order_Qty_NR = CType(Nothing, Decimal?)
            Else
                Current_Min_Order_Qty_NR = New Decimal?(CType(m_Current_Min_Order_Qty_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)

            If (value IsNot Nothing And m_Current_Min_Order_Qty_NR Is Nothing) Then
                m_Current_Min_Order_Qty_NR = value
                NotifyPropertyChanged("Current_Min_Order_Qty_NR")
            ElseIf (m_Current_Min_Order_Qty_NR IsNot Nothing And value Is Nothing) Then
                m_Current_Min_Order_Qty_NR = value
                NotifyPropertyChanged("Current_Min_Order_Qty_NR")
            ElseIf (Not value.Equals(m_Current_Min_Order_Qty_NR)) Then
                m_Current_Min_Order_Qty_NR = value
                NotifyPropertyChanged("Current_Min_Order_Qty_NR")
            End If
        End Set
    End Property

    Public Property Current_Order_Multiplier_NR As Decimal?
        Get
            If Not m_Current_Order_Multiplier_NR.HasValue Then
                Current_Order_Multiplier_NR = CType(Nothing, Decimal?)
            Else
                Current_Order_Multiplier_NR = New Decimal?(CType(m_Current_Order_Multiplier_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)

            ' Any value, including 0, is accepted as the multiplier. Nothing in this class divides
            ' by it or checks it.
            If (value IsNot Nothing And m_Current_Order_Multiplier_NR Is Nothing) Then
                m_Current_Order_Multiplier_NR = value
                NotifyPropertyChanged("Current_Order_Multiplier_NR")
            ElseIf (m_Current_Order_Multiplier_NR IsNot Nothing And value Is Nothing) Then
                m_Current_Order_Multiplier_NR = value
                NotifyPropertyChanged("Current_Order_Multiplier_NR")
            ElseIf (Not value.Equals(m_Current_Order_Multiplier_NR)) Then
                m_Current_Order_Multiplier_NR = value
                NotifyPropertyChanged("Current_Order_Multiplier_NR")
            End If
        End Set
    End Property

    Public Property Skid_NR As Decimal?
        Get
            If Not m_Skid_NR.HasValue Then
                Skid_NR = CType(Nothing, Decimal?)
            Else
                Skid_NR = New Decimal?(CType(m_Skid_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)

            If (value IsNot Nothing And m_Skid_NR Is Nothing) Then
                m_Skid_NR = value
                NotifyPropertyChanged("Skid_NR")
            ElseIf (m_Skid_NR IsNot Nothing And value Is Nothing) Then
                m_Skid_NR = value
                NotifyPropertyChanged("Skid_NR")
            ElseIf (Not value.Equals(m_Skid_NR)) Then
                m_Skid_NR = value
                NotifyPropertyChanged("Skid_NR")
            End If
        End Set
    End Property

    Public Property Primary_Warehouse_YN As String
        Get
            ' The text is returned as stored. The setter does not limit it to any fixed set of
            ' letters, so "y", "Y" or longer text can come back.
            Primary_Warehouse_YN = m_Primary_Warehouse_YN
        End Get
        Set(ByVal value As String)

            ' Same rule as Warehouse_Name_TX. Nothing and "" count as equal, and a change only
            ' in case, such as "y" to "Y", is stored and notified.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Primary_Warehouse_YN)) Then
                m_Primary_Warehouse_YN = value
                NotifyPropertyChanged("Primary_Warehouse_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Primary_Warehouse_YN) And String.IsNullOrEmpty(value)) Then
                m_Primary_Warehouse_YN = value
                NotifyPropertyChanged("Primary_Warehouse_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Primary_Warehouse_YN)) Then

                If (Not value.Equals(m_Primary_Warehouse_YN)) Then
                    m_Primary_Warehouse_YN = value
                    NotifyPropertyChanged("Primary_Warehouse_YN")
                End If
            End If
        End Set
    End Property

    Public Property Case_Qty_NR As Decimal?
        Get
            If Not m_Case_Qty_NR.HasValue Then
                Case_Qty_NR = CType(Nothing, Decimal?)
            Else
                Case_Qty_NR = New Decimal?(CType(m_Case_Qty_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)

            If (value IsNot Nothing And m_Case_Qty_NR Is Nothing) Then
                m_Case_Qty_NR = value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf (m_Case_Qty_NR IsNot Nothing And value Is Nothing) Then
                m_Case_Qty_NR = value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf (Not value.Equals(m_Case_Qty_NR)) Then
                m_Case_Qty_NR = value
                NotifyPropertyChanged("Case_Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original* getters return their Org field directly. They have no setters, so callers
    ''' cannot move the originals except through AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalWarehouse_ID As Decimal?
        Get
            OriginalWarehouse_ID = m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Name_TX As String
        Get
            OriginalWarehouse_Name_TX = m_OrgWarehouse_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID As Decimal?
        Get
            OriginalItem_ID = m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInventory As Decimal?
        Get
            OriginalInventory = m_OrgInventory
        End Get
    End Property

    Public ReadOnly Property OriginalInvoice_Qty As Decimal?
        Get
            OriginalInvoice_Qty = m_OrgInvoice_Qty
        End Get
    End Property

    Public ReadOnly Property OriginalOrder_Qty As Decimal?
        Get
            OriginalOrder_Qty = m_OrgOrder_Qty
        End Get
    End Property

    Public ReadOnly Property OriginalShip_DT As Date?
        Get
            OriginalShip_DT = m_OrgShip_DT
        End Get
    End Property

    Public ReadOnly Property OriginalProduct_Exp_DT As Date?
        Get
            OriginalProduct_Exp_DT = m_OrgProduct_Exp_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCurrent_Min_Qty As Decimal?
        Get
            OriginalCurrent_Min_Qty = m_OrgCurrent_Min_Qty
        End Get
    End Property

    Public ReadOnly Property OriginalCurrent_Max_Qty As Decimal?
        Get
            OriginalCurrent_Max_Qty = m_OrgCurrent_Max_Qty
        End Get
    End Property

    Public ReadOnly Property OriginalPO_BackOrdered_NR As Decimal?
        Get
            OriginalPO_BackOrdered_NR = m_OrgPO_BackOrdered_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCurrent_Min_Order_Qty_NR As Decimal?
        Get
            OriginalCurrent_Min_Order_Qty_NR = m_OrgCurrent_Min_Order_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCurrent_Order_Multiplier_NR As Decimal?
        Get
            OriginalCurrent_Order_Multiplier_NR = m_OrgCurrent_Order_Multiplier_NR
        End Get
    End Property

    Public ReadOnly Property OriginalSkid_NR As Decimal?
        Get
            OriginalSkid_NR = m_OrgSkid_NR
        End Get
    End Property

    Public ReadOnly Property OriginalPrimary_Warehouse_YN As String
        Get
            OriginalPrimary_Warehouse_YN = m_OrgPrimary_Warehouse_YN
        End Get
    End Property

    Public ReadOnly Property OriginalCase_Qty_NR As Decimal?
        Get
            OriginalCase_Qty_NR = m_OrgCase_Qty_NR
        End Get
    End Property

    ''' <summary>
    ''' The key is Item_ID alone, without Warehouse_ID, so rows for one item in several
    ''' warehouses report the same PkId.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Boxing an empty Decimal? gives Nothing, so an object with no Item_ID reports a
            ' Nothing key. Otherwise each read boxes a new Decimal, so two reads are equal by
            ' Equals but are not the same reference.
            PkId = Item_ID
        End Get
    End Property

    ''' <summary>
    ''' This overload always accepts the loaded values as the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryLocatorWarehouse)
        ' With Accept True, AcceptChanges copies the loaded values into the originals before the
        ' child DTOs are loaded.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, since the first member read would fail. Values go through the
    ''' property setters, so their change tests apply. A DTO holding "" where the field holds
    ''' Nothing leaves Nothing in place, and a scale-only decimal difference such as 5.0 against
    ''' 5.00 is not taken.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryLocatorWarehouse, ByVal Accept As Boolean)
        ' Every property assignment below sits between StartDataLoad and EndDataLoad, so all the
        ' change notices raised while loading happen between these two calls.
        StartDataLoad()
        m_Dto = dto
        ' DtoGUID and IsDeleted are taken from the DTO before any data field. Neither goes through
        ' the equality tests the data setters use in this class.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Fields load in declaration order through their setters. Loading the same DTO twice
        ' raises no field notices the second time, because every value compares equal to what is
        ' stored.
        Warehouse_ID = dto.Warehouse_ID
        Warehouse_Name_TX = dto.Warehouse_Name_TX
        ' From this point on, PkId reports the DTO's Item_ID.
        Item_ID = dto.Item_ID
        Inventory = dto.Inventory
        Invoice_Qty = dto.Invoice_Qty
        Order_Qty = dto.Order_Qty
        Ship_DT = dto.Ship_DT
        Product_Exp_DT = dto.Product_Exp_DT
        Current_Min_Qty = dto.Current_Min_Qty
        Current_Max_Qty = dto.Current_Max_Qty
        PO_BackOrdered_NR = dto.PO_BackOrdered_NR
        Current_Min_Order_Qty_NR = dto.Current_Min_Order_Qty_NR
        Current_Order_Multiplier_NR = dto.Current_Order_Multiplier_NR
        Skid_NR = dto.Skid_NR
        Primary_Warehouse_YN = dto.Primary_Warehouse_YN
        Case_Qty_NR = dto.Case_Qty_NR
        EndDataLoad()

        ' With Accept False, the Original* properties keep whatever they held before this
        ' load.
        If Accept Then
            ' This runs after EndDataLoad, so the originals hold the values as the setters left
            ' them. For example, an existing 3 stays 3 when the DTO carries 3.00.
            AcceptChanges()
        End If

        ' Child DTOs are loaded after the accept step, whether or not it ran.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_InventoryLocatorWarehouse
        ' Each call builds a new DTO and replaces m_Dto. A DTO handed out earlier does not
        ' follow later edits to this object.
        m_Dto = New dtoV_InventoryLocatorWarehouse()
        ' DtoGUID is copied back out, so passing this DTO to LoadDataFromDto gives the object the
        ' same DtoGUID again.
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted

        ' IsInserted takes precedence. An inserted object's DTO carries IsInserted and leaves
        ' HasChanges at its default even when fields were edited.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            ' HasChanges is assigned only when it is true. For an object that is neither inserted
            ' nor changed, both flags keep the values a new DTO starts with.
            m_Dto.HasChanges = True
        End If

        ' Values are read through the getters, which give Nothing when no value is stored.
        m_Dto.Warehouse_ID = Warehouse_ID
        ' Strings go out as stored, so a field holding "" sends "", and a field holding Nothing
        ' sends Nothing.
        m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
        m_Dto.Item_ID = Item_ID
        m_Dto.Inventory = Inventory
        m_Dto.Invoice_Qty = Invoice_Qty
        m_Dto.Order_Qty = Order_Qty
        m_Dto.Ship_DT = Ship_DT
        m_Dto.Product_Exp_DT = Product_Exp_DT
        m_Dto.Current_Min_Qty = Current_Min_Qty
        m_Dto.Current_Max_Qty = Current_Max_Qty
        m_Dto.PO_BackOrdered_NR = PO_BackOrdered_NR
        m_Dto.Current_Min_Order_Qty_NR = Current_Min_Order_Qty_NR
        m_Dto.Current_Order_Multiplier_NR = Current_Order_Multiplier_NR
        m_Dto.Skid_NR = Skid_NR
        m_Dto.Primary_Warehouse_YN = Primary_Warehouse_YN
        m_Dto.Case_Qty_NR = Case_Qty_NR

        '  ''Append change DTOs from child lists to this DTO.

        GetChildDtos()
        ' m_Dto is fully filled, including the GetChildDtos step, before it is returned.
        Return m_Dto
    End Function

    Public Function GetClone() As V_InventoryLocatorWarehouse
        ' The clone starts from whatever LoadNew sets up, not from this object's state, and only
        ' the values copied below are taken from this object.
        Dim newObject As New V_InventoryLocatorWarehouse()
        ' The clone gets a new DtoGUID, so it and the source never share one.
        newObject.DtoGUID = Guid.NewGuid()
        ' Only current values are copied, through the setters. IsDeleted, the parent list, the
        ' accepted values and the edit snapshot are not carried over.
        newObject.Warehouse_ID = Warehouse_ID
        ' The copies go through the clone's setters. A notice is raised on the clone for each
        ' field whose value differs from its starting value, and none is raised on this object.
        newObject.Warehouse_Name_TX = Warehouse_Name_TX
        ' Item_ID is copied, so the clone reports the same PkId as this object.
        newObject.Item_ID = Item_ID
        newObject.Inventory = Inventory
        newObject.Invoice_Qty = Invoice_Qty
        newObject.Order_Qty = Order_Qty
        newObject.Ship_DT = Ship_DT
        newObject.Product_Exp_DT = Product_Exp_DT
        newObject.Current_Min_Qty = Current_Min_Qty
        newObject.Current_Max_Qty = Current_Max_Qty
        newObject.PO_BackOrdered_NR = PO_BackOrdered_NR
        newObject.Current_Min_Order_Qty_NR = Current_Min_Order_Qty_NR
        newObject.Current_Order_Multiplier_NR = Current_Order_Multiplier_NR
        newObject.Skid_NR = Skid_NR
        newObject.Primary_Warehouse_YN = Primary_Warehouse_YN
        newObject.Case_Qty_NR = Case_Qty_NR
        ' Building the clone only reads this object, so an edit open on this object stays open,
        ' with its snapshot intact.
        Return newObject
    End Function

End Class
