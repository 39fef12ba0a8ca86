' Holds one inventory-locator row of warehouse, item, quantity and date fields as a bindable
' business object, and keeps three copies of each field: the current value, an edit snapshot and
' an accepted baseline. Values come in through the constructors or LoadDataFromDto from a
' PosCommon DTO. They change through property setters that raise NotifyPropertyChanged only on a
' real change, and they go back out through GetDto or GetClone. BeginEdit fills the snapshot,
' CancelEdit restores it, and AcceptChanges copies current values into the baseline that the
' Original* properties return. Editing, loading and change-tracking state comes from the inherited
' base class, and the row key is Item_ID alone.
Imports System.Nullable

Public Class V_InventoryLocator
  Inherits GalriVik.BaseBizDataObject

#Region " Class Members "

  ''' <summary>
  ''' Identity of the DTO this object maps to; it is copied both ways by LoadDataFromDto and GetDto,
  ''' while GetClone gives the copy a fresh Guid.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  ''' <summary>
  ''' Last DTO this object was loaded from or built into; GetDto replaces it with a new instance on
  ''' every call.
  ''' </summary>
  Private m_Dto As PosCommon.dtoV_InventoryLocator
  ''' <summary>
  ''' Current values, read and written by the public properties; the m_Old* and m_Org* groups below
  ''' mirror this list field for field, so a new column needs an entry in all three groups and in
  ''' every copy method.
  ''' </summary>
  Private m_Warehouse_ID As Decimal?
  Private m_Warehouse_Name_TX As String
  Private m_Item_ID As Decimal?
  Private m_Inventory As Decimal?
  Private m_Invoice_Qty As Decimal?
  Private m_Order_Qty As Decimal?
  Private m_Ship_DT As Date?
  Private m_Product_Exp_DT As Date?
  Private m_Current_Min_Qty As Decimal?
  Private m_Current_Max_Qty As Decimal?
  Private m_PO_BackOrdered_NR As Decimal?
  Private m_Current_Min_Order_Qty_NR As Decimal?
  Private m_Current_Order_Multiplier_NR As Decimal?
  Private m_Skid_NR As Decimal?
  Private m_Primary_Warehouse_YN As String
  Private m_Case_Qty_NR As Decimal?

  ''' <summary>
  ''' Snapshot taken by BeginEdit and written back by CancelEdit; nothing else reads these fields.
  ''' </summary>
  Private m_OldWarehouse_ID As Decimal?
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
  ''' Accepted baseline written only by AcceptChanges and exposed through the Original* properties,
  ''' so comparing a property with its Original* twin shows what changed since the last accept.
  ''' </summary>
  Private m_OrgWarehouse_ID As Decimal?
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
  ''' Friend so the owning collection can set it directly; CancelEdit uses it to drop a new object
  ''' that was never committed.
  ''' </summary>
  Friend m_ParentList As V_InventoryLocatorCollection

#End Region ' Class Members

#Region " Extended Property Methods "

  Public Property ParentList() As V_InventoryLocatorCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal Value As V_InventoryLocatorCollection)
      m_ParentList = Value
    End Set
  End Property

  ''' <summary>
  ''' Makes the current values the new baseline before the base class does its own accept step; the
  ''' edit snapshot and the editing flag are left as they are.
  ''' </summary>
  Public Overrides Sub AcceptChanges()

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

    MyBase.AcceptChanges()

  End Sub

  ''' <summary>
  ''' The snapshot is taken only when no edit is open, so a second BeginEdit call does not overwrite
  ''' values saved by the first and CancelEdit still returns to the state before the outermost edit.
  ''' </summary>
  Public Overrides Sub BeginEdit()

    If Not m_Editing Then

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

    m_Editing = True

  End Sub

  ''' <summary>
  ''' Restores the snapshot by writing the fields directly rather than through the setters, so a
  ''' cancel raises no property-change notifications even when values revert.
  ''' </summary>
  Public Overrides Sub CancelEdit()

    If m_Editing Then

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

    ' This check sits outside the editing test, so a new object with a parent list is removed from
    ' that list even when no edit was open; "Not m_ParentList Is Nothing" reads as Not
    ' (m_ParentList Is Nothing).
    If m_NewObject And Not m_ParentList Is Nothing Then
      m_ParentList.Remove(Me)
    End If

    m_Editing = False

  End Sub

#End Region ' Extended Property Methods

#Region " Public Properties "

  ''' <summary>
  ''' Plain get/set with no change notification, unlike the data properties below.
  ''' </summary>
  Public Property DtoGUID() As System.Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal Value As System.Guid)
      m_DtoGUID = Value
    End Set
  End Property

  Public Property Warehouse_ID() As Decimal?
    Get

      ' Assigning to the property name inside Get sets the return value, so this getter returns an
      ' empty Decimal? when the field has no value and otherwise a Decimal? holding the same
      ' number.
      If Not m_Warehouse_ID.HasValue Then
        Warehouse_ID = New Decimal?
      Else
        Warehouse_ID = New Decimal?(CType(m_Warehouse_ID.Value, Decimal))
      End If

    End Get
    Set(ByVal Value As Decimal?)

      ' Three cases raise a notification: a value set over Nothing, Nothing set over a value, or
      ' two values that differ. Nothing over Nothing falls through. Equal numbers also fall
      ' through, because Decimal equality compares numeric value: with the field at 1.0, setting
      ' 1.00 stores nothing and raises nothing, so the field keeps 1.0.
      If Value.HasValue = True And m_Warehouse_ID.HasValue = False Then
        m_Warehouse_ID = Value
        NotifyPropertyChanged("Warehouse_ID")
      ElseIf m_Warehouse_ID.HasValue = True And Value.HasValue = False Then
        m_Warehouse_ID = Value
        NotifyPropertyChanged("Warehouse_ID")
      ElseIf Value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Warehouse_ID) Then
        m_Warehouse_ID = Value
        NotifyPropertyChanged("Warehouse_ID")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Strings are compared with IsNullOrEmpty, so Nothing and "" count as the same empty state.
  ''' </summary>
  Public Property Warehouse_Name_TX() As String
    Get

      Return m_Warehouse_Name_TX

    End Get
    Set(ByVal Value As String)

      ' Worked case: with the field Nothing and Value "", none of the three branches matches, so
      ' the field stays Nothing and no notification is raised; with the field "" and Value
      ' Nothing, the field likewise stays "".
      If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Warehouse_Name_TX) = True Then
        m_Warehouse_Name_TX = Value
        NotifyPropertyChanged("Warehouse_Name_TX")
      ElseIf String.IsNullOrEmpty(m_Warehouse_Name_TX) = False And String.IsNullOrEmpty(Value) = True Then
        m_Warehouse_Name_TX = Value
        NotifyPropertyChanged("Warehouse_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not Value.Equals(m_Warehouse_Name_TX) Then
        m_Warehouse_Name_TX = Value
        NotifyPropertyChanged("Warehouse_Name_TX")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Item_ID also serves as PkId, so changing it changes the object's key.
  ''' </summary>
  Public Property Item_ID() As Decimal?
    Get

      If Not m_Item_ID.HasValue Then
        Item_ID = New Decimal?
      Else
        Item_ID = New Decimal?(CType(m_Item_ID.Value, Decimal))
      End If

    End Get
    Set(ByVal Value As Decimal?)

      ' Same null-aware change test as Warehouse_ID.
      If Value.HasValue = True And m_Item_ID.HasValue = False Then
        m_Item_ID = Value
        NotifyPropertyChanged("Item_ID")
      ElseIf m_Item_ID.HasValue = True And Value.HasValue = False Then
        m_Item_ID = Value
        NotifyPropertyChanged("Item_ID")
      ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
        m_Item_ID = Value
        NotifyPropertyChanged("Item_ID")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Follows the same getter and setter pattern as Warehouse_ID; the stored value is not
  ''' range-checked, so negative or zero quantities are kept as given.
  ''' </summary>
  Public Property Inventory() As Decimal?
    Get

      If Not m_Inventory.HasValue Then
        Inventory = New Decimal?
      Else
        Inventory = New Decimal?(CType(m_Inventory.Value, Decimal))
      End If

    End Get
    Set(ByVal Value As Decimal?)

      If Value.HasValue = True And m_Inventory.HasValue = False Then
        m_Inventory = Value
        NotifyPropertyChanged("Inventory")
      ElseIf m_Inventory.HasValue = True And Value.HasValue = False Then
        m_Inventory = Value
        NotifyPropertyChanged("Inventory")
      ElseIf Value.HasValue AndAlso m_Inventory.HasValue AndAlso Not Value.Equals(m_Inventory) Then
        m_Inventory = Value
        NotifyPropertyChanged("Inventory")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Uses the same null-aware change test; the value is stored as given with no rounding.
  ''' </summary>
  Public Property Invoice_Qty() As Decimal?
    Get

      If Not m_Invoice_Qty.HasValue Then
        Invoice_Qty = New Decimal?
      Else
        Invoice_Qty = New Decimal?(CType(m_Invoice_Qty.Value, Decimal))
      End If

    End Get
    Set(ByVal Value As Decimal?)

      If Value.HasValue = True And m_Invoice_Qty.HasValue = False Then
        m_Invoice_Qty = Value
        NotifyPropertyChanged("Invoice_Qty")
      ElseIf m_Invoice_Qty.HasValue = True And Value.HasValue = False Then
        m_Invoice_Qty = Value
        NotifyPropertyChanged("Invoice_Qty")
      ElseIf Value.HasValue AndAlso m_Invoice_Qty.HasValue AndAlso Not Value.Equals(m_Invoice_Qty) Then
        m_Invoice_Qty = Value
        NotifyPropertyChanged("Invoice_Qty")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Uses the same null-aware change test; the value is stored as given with no rounding.
  ''' </summary>
  Public Property Order_Qty() As Decimal?
    Get

      If Not m_Order_Qty.HasValue Then
        Order_Qty = New Decimal?
      Else
        Order_Qty = New Decimal?(CType(m_Order_Qty.Value, Decimal))
      End If

    End Get
    Set(ByVal Value As Decimal?)

      If Value.HasValue = True And m_Order_Qty.HasValue = False Then
        m_Order_Qty = Value
        NotifyPropertyChanged("Order_Qty")
      ElseIf m_Order_Qty.HasValue = True And Value.HasValue = False Then
        m_Order_Qty = Value
        NotifyPropertyChanged("Order_Qty")
      ElseIf Value.HasValue AndAlso m_Order_Qty.HasValue AndAlso Not Value.Equals(m_Order_Qty) Then
        m_Order_Qty = Value
        NotifyPropertyChanged("Order_Qty")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Date? property; DateTime equality compares ticks, so two Date values at the same instant with
  ''' a different Kind count as equal and raise no notification.
  ''' </summary>
  Public Property Ship_DT() As Date?
    Get

      If Not m_Ship_DT.HasValue Then
        Ship_DT = New Date?
      Else
        Ship_DT = New Date?(CType(m_Ship_DT.Value, Date))
      End If

    End Get
    Set(ByVal Value As Date?)

      ' Same three-branch test as the Decimal? properties: a value over Nothing, Nothing over a
      ' value, or two differing dates.
      If Value.HasValue = True And m_Ship_DT.HasValue = False Then
        m_Ship_DT = Value
        NotifyPropertyChanged("Ship_DT")
      ElseIf m_Ship_DT.HasValue = True And Value.HasValue = False Then
        m_Ship_DT = Value
        NotifyPropertyChanged("Ship_DT")
      ElseIf Value.HasValue AndAlso m_Ship_DT.HasValue AndAlso Not Value.Equals(m_Ship_DT) Then
        m_Ship_DT = Value
        NotifyPropertyChanged("Ship_DT")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Same Date? handling as Ship_DT; nothing here checks this date against Ship_DT or any other
  ''' field.
  ''' </summary>
  Public Property Product_Exp_DT() As Date?
    Get

      If Not m_Product_Exp_DT.HasValue Then
        Product_Exp_DT = New Date?
      Else
        Product_Exp_DT = New Date?(CType(m_Product_Exp_DT.Value, Date))
      End If

    End Get
    Set(ByVal Value As Date?)

      If Value.HasValue = True And m_Product_Exp_DT.HasValue = False Then
        m_Product_Exp_DT = Value
        NotifyPropertyChanged("Product_Exp_DT")
      ElseIf m_Product_Exp_DT.HasValue = True And Value.HasValue = False Then
        m_Product_Exp_DT = Value
        NotifyPropertyChanged("Product_Exp_DT")
      ElseIf Value.HasValue AndAlso m_Product_Exp_DT.HasValue AndAlso Not Value.Equals(m_Product_Exp_DT) Then
        m_Product_Exp_DT = Value
        NotifyPropertyChanged("Product_Exp_DT")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Nothing here keeps Current_Min_Qty at or below Current_Max_Qty; each value is stored
  ''' independently.
  ''' </summary>
  Public Property Current_Min_Qty() As Decimal?
    Get

      If Not m_Current_Min_Qty.HasValue Then
        Current_Min_Qty = New Decimal?
      Else
        Current_Min_Qty = New Decimal?(CType(m_Current_Min_Qty.Value, Decimal))
      End If

    End Get
    Set(ByVal Value As Decimal?)

      If Value.HasValue = True And m_Current_Min_Qty.HasValue = False Then
        m_Current_Min_Qty = Value
        NotifyPropertyChanged("Current_Min_Qty")
      ElseIf m_Current_Min_Qty.HasValue = True And Value.HasValue = False Then
        m_Current_Min_Qty = Value
        NotifyPropertyChanged("Current_Min_Qty")
      ElseIf Value.HasValue AndAlso m_Current_Min_Qty.HasValue AndAlso Not Value.Equals(m_Current_Min_Qty) Then
        m_Current_Min_Qty = Value
        NotifyPropertyChanged("Current_Min_Qty")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Stored independently of Current_Min_Qty, with the same null-aware change test.
  ''' </summary>
  Public Property Current_Max_Qty() As Decimal?
    Get

      If Not m_Current_Max_Qty.HasValue Then
        Current_Max_Qty = New Decimal?
      Else
        Current_Max_Qty = New Decimal?(CType(m_Current_Max_Qty.Value, Decimal))
      End If

    End Get
    Set(ByVal Value As Decimal?)

      If Value.HasValue = True And m_Current_Max_Qty.HasValue = False Then
        m_Current_Max_Qty = Value
        NotifyPropertyChanged("Current_Max_Qty")
      ElseIf m_Current_Max_Qty.HasValue = True And Value.HasValue = False Then
        m_Current_Max_Qty = Value
        NotifyPropertyChanged("Current_Max_Qty")
      ElseIf Value.HasValue AndAlso m_Current_Max_Qty.HasValue AndAlso Not Value.Equals(m_Current_Max_Qty) Then
        m_Current_Max_Qty = Value
        NotifyPropertyChanged("Current_Max_Qty")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Same null-aware change test as the other Decimal? properties.
  ''' </summary>
  Public Property PO_BackOrdered_NR() As Decimal?
    Get

      If Not m_PO_BackOrdered_NR.HasValue Then
        PO_BackOrdered_NR = New Decimal?
      Else
        PO_BackOrdered_NR = New Decimal?(CType(m_PO_BackOrdered_NR.Value, Decimal))
      End If

    End Get
    Set(ByVal Value As Decimal?)

      If Value.HasValue = True And m_PO_BackOrdered_NR.HasValue = False Then
        m_PO_BackOrdered_NR = Value
        NotifyPropertyChanged("PO_BackOrdered_NR")
      ElseIf m_PO_BackOrdered_NR.HasValue = True And Value.HasValue = False Then
        m_PO_BackOrdered_NR = Value
        NotifyPropertyChanged("PO_BackOrdered_NR")
      ElseIf Value.HasValue AndAlso m_PO_BackOrdered_NR.HasValue AndAlso Not Value.Equals(m_PO_BackOrdered_NR) Then
        m_PO_BackOrdered_NR = Value
        NotifyPropertyChanged("PO_BackOrdered_NR")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Same null-aware change test; the value is not checked against the order multiplier.
  ''' </summary>
  Public Property Current_Min_Order_Qty_NR() As Decimal?
    Get

      If Not m_Current_Min_Order_Qty_NR.HasValue Then
        Current_Min_Order_Qty_NR = New Decimal?
      Else
        Current_Min_Order_Qty_NR = New Decimal?(CType(m_Current_Min_Order_Qty_NR.Value, Decimal))
      End If

    End Get
    Set(ByVal Value As Decimal?)

      If Value.HasValue = True And m_Current_Min_Order_Qty_NR.HasValue = False Then
        m_Current_Min_Order_Qty_NR = Value
        NotifyPropertyChanged("Current_Min_Order_Qty_NR")
      ElseIf m_Current_Min_Order_Qty_NR.HasValue = True And Value.HasValue = False Then
        m_Current_Min_Order_Qty_NR = Value
        NotifyPropertyChanged("Current_Min_Order_Qty_NR")
      ElseIf Value.HasValue AndAlso m_Current_Min_Order_Qty_NR.HasValue AndAlso Not Value.Equals(m_Current_Min_Order_Qty_NR) Then
        m_Current_Min_Order_Qty_NR = Value
        NotifyPropertyChanged("Current_Min_Order_Qty_NR")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Same null-aware change test; zero and Nothing are distinct states here, and setting 0 over
  ''' Nothing raises a notification.
  ''' </summary>
  Public Property Current_Order_Multiplier_NR() As Decimal?
    Get

      If Not m_Current_Order_Multiplier_NR.HasValue Then
        Current_Order_Multiplier_NR = New Decimal?
      Else
        Current_Order_Multiplier_NR = New Decimal?(CType(m_Current_Order_Multiplier_NR.Value, Decimal))
      End If

    End Get
    Set(ByVal Value As Decimal?)

      If Value.HasValue = True And m_Current_Order_Multiplier_NR.HasValue = False Then
        m_Current_Order_Multiplier_NR = Value
        NotifyPropertyChanged("Current_Order_Multiplier_NR")
      ElseIf m_Current_Order_Multiplier_NR.HasValue = True And Value.HasValue = False Then
        m_Current_Order_Multiplier_NR = Value
        NotifyPropertyChanged("Current_Order_Multiplier_NR")
      ElseIf Value.HasValue AndAlso m_Current_Order_Multiplier_NR.HasValue AndAlso Not Value.Equals(m_Current_Order_Multiplier_NR) Then
        m_Current_Order_Multiplier_NR = Value
        NotifyPropertyChanged("Current_Order_Multiplier_NR")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Same null-aware change test as the other Decimal? properties.
  ''' </summary>
  Public Property Skid_NR() As Decimal?
    Get

      If Not m_Skid_NR.HasValue Then
        Skid_NR = New Decimal?
      Else
        Skid_NR = New Decimal?(CType(m_Skid_NR.Value, Decimal))
      End If

    End Get
    Set(ByVal Value As Decimal?)

      If Value.HasValue = True And m_Skid_NR.HasValue = False Then
        m_Skid_NR = Value
        NotifyPropertyChanged("Skid_NR")
      ElseIf m_Skid_NR.HasValue = True And Value.HasValue = False Then
        m_Skid_NR = Value
        NotifyPropertyChanged("Skid_NR")
      ElseIf Value.HasValue AndAlso m_Skid_NR.HasValue AndAlso Not Value.Equals(m_Skid_NR) Then
        m_Skid_NR = Value
        NotifyPropertyChanged("Skid_NR")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Free-form string with the same rules as Warehouse_Name_TX: no check limits it to particular
  ''' values, and "y" over "Y" counts as a change.
  ''' </summary>
  Public Property Primary_Warehouse_YN() As String
    Get

      Return m_Primary_Warehouse_YN

    End Get
    Set(ByVal Value As String)

      If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Primary_Warehouse_YN) = True Then
        m_Primary_Warehouse_YN = Value
        NotifyPropertyChanged("Primary_Warehouse_YN")
      ElseIf String.IsNullOrEmpty(m_Primary_Warehouse_YN) = False And String.IsNullOrEmpty(Value) = True Then
        m_Primary_Warehouse_YN = Value
        NotifyPropertyChanged("Primary_Warehouse_YN")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Primary_Warehouse_YN) AndAlso Not Value.Equals(m_Primary_Warehouse_YN) Then
        m_Primary_Warehouse_YN = Value
        NotifyPropertyChanged("Primary_Warehouse_YN")
      End If

    End Set
  End Property

  ''' <summary>
  ''' Same null-aware change test as the other Decimal? properties.
  ''' </summary>
  Public Property Case_Qty_NR() As Decimal?
    Get

      If Not m_Case_Qty_NR.HasValue Then
        Case_Qty_NR = New Decimal?
      Else
        Case_Qty_NR = New Decimal?(CType(m_Case_Qty_NR.Value, Decimal))
      End If

    End Get
    Set(ByVal Value As Decimal?)

      If Value.HasValue = True And m_Case_Qty_NR.HasValue = False Then
        m_Case_Qty_NR = Value
        NotifyPropertyChanged("Case_Qty_NR")
      ElseIf m_Case_Qty_NR.HasValue = True And Value.HasValue = False Then
        m_Case_Qty_NR = Value
        NotifyPropertyChanged("Case_Qty_NR")
      ElseIf Value.HasValue AndAlso m_Case_Qty_NR.HasValue AndAlso Not Value.Equals(m_Case_Qty_NR) Then
        m_Case_Qty_NR = Value
        NotifyPropertyChanged("Case_Qty_NR")
      End If

    End Set
  End Property

#End Region

#Region " Public Read-Only Properties "

  ''' <summary>
  ''' Each Original* property returns the baseline field directly with no notification; it stays
  ''' Nothing for a field until AcceptChanges has run on this object.
  ''' </summary>
  Public ReadOnly Property OriginalWarehouse_ID() As Decimal?
    Get
      Return m_OrgWarehouse_ID
    End Get
  End Property

  Public ReadOnly Property OriginalWarehouse_Name_TX() As String
    Get
      Return m_OrgWarehouse_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalItem_ID() As Decimal?
    Get
      Return m_OrgItem_ID
    End Get
  End Property

  Public ReadOnly Property OriginalInventory() As Decimal?
    Get
      Return m_OrgInventory
    End Get
  End Property

  Public ReadOnly Property OriginalInvoice_Qty() As Decimal?
    Get
      Return m_OrgInvoice_Qty
    End Get
  End Property

  Public ReadOnly Property OriginalOrder_Qty() As Decimal?
    Get
      Return m_OrgOrder_Qty
    End Get
  End Property

  Public ReadOnly Property OriginalShip_DT() As Date?
    Get
      Return m_OrgShip_DT
    End Get
  End Property

  Public ReadOnly Property OriginalProduct_Exp_DT() As Date?
    Get
      Return m_OrgProduct_Exp_DT
    End Get
  End Property

  Public ReadOnly Property OriginalCurrent_Min_Qty() As Decimal?
    Get
      Return m_OrgCurrent_Min_Qty
    End Get
  End Property

  Public ReadOnly Property OriginalCurrent_Max_Qty() As Decimal?
    Get
      Return m_OrgCurrent_Max_Qty
    End Get
  End Property

  Public ReadOnly Property OriginalPO_BackOrdered_NR() As Decimal?
    Get
      Return m_OrgPO_BackOrdered_NR
    End Get
  End Property

  Public ReadOnly Property OriginalCurrent_Min_Order_Qty_NR() As Decimal?
    Get
      Return m_OrgCurrent_Min_Order_Qty_NR
    End Get
  End Property

  Public ReadOnly Property OriginalCurrent_Order_Multiplier_NR() As Decimal?
    Get
      Return m_OrgCurrent_Order_Multiplier_NR
    End Get
  End Property

  Public ReadOnly Property OriginalSkid_NR() As Decimal?
    Get
      Return m_OrgSkid_NR
    End Get
  End Property

  Public ReadOnly Property OriginalPrimary_Warehouse_YN() As String
    Get
      Return m_OrgPrimary_Warehouse_YN
    End Get
  End Property

  Public ReadOnly Property OriginalCase_Qty_NR() As Decimal?
    Get
      Return m_OrgCase_Qty_NR
    End Get
  End Property


#End Region ' Public Read-Only Properties

#Region " Public ReadOnly Properties - Overrides "

  ''' <summary>
  ''' Key reported to the base class; only Item_ID is used, so two rows with the same item but
  ''' different warehouses report the same PkId.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Me.Item_ID
    End Get
  End Property

#End Region ' Public ReadOnly Properties - Overrides

#Region " Contructors "

  ''' <summary>
  ''' Calls the inherited LoadNew, which the full-field constructor below does not do.
  ''' </summary>
  Public Sub New()
    Me.LoadNew()
  End Sub

  ''' <summary>
  ''' Assigns the fields directly, so no notifications fire, and the m_Old* and m_Org* fields stay
  ''' Nothing until BeginEdit or AcceptChanges runs.
  ''' </summary>
  Public Sub New(ByVal nWarehouse_ID As Decimal?, ByVal nWarehouse_Name_TX As String, ByVal nItem_ID As Decimal?,
      ByVal nInventory As Decimal?, ByVal nInvoice_Qty As Decimal?, ByVal nOrder_Qty As Decimal?,
      ByVal nShip_DT As Date?, ByVal nProduct_Exp_DT As Date?, ByVal nCurrent_Min_Qty As Decimal?,
      ByVal nCurrent_Max_Qty As Decimal?, ByVal nPO_BackOrdered_NR As Decimal?, ByVal nCurrent_Min_Order_Qty_NR As Decimal?,
      ByVal nCurrent_Order_Multiplier_NR As Decimal?, ByVal nSkid_NR As Decimal?, ByVal nPrimary_Warehouse_YN As String,
      ByVal nCase_Qty_NR As Decimal?)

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

#End Region

#Region " DTO Support "

  ''' <summary>
  ''' Convenience overload that always accepts the loaded values as the new baseline.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InventoryLocator)

    Me.LoadDataFromDto(dto, True)

  End Sub

  ''' <summary>
  ''' A Nothing dto raises a NullReferenceException when dto.DtoGUID is read, after m_Dto has
  ''' already been set.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InventoryLocator,
                             ByVal Accept As Boolean)

    ' The fields are filled through the public setters between StartDataLoad and EndDataLoad, so
    ' the null-aware change rules apply: for example, a dto with Warehouse_Name_TX "" leaves an
    ' existing Nothing in place, while a dto with Nothing clears an existing value.
    Me.StartDataLoad()

    m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    Me.IsDeleted = dto.IsDeleted
    Me.Warehouse_ID = dto.Warehouse_ID
    Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
    Me.Item_ID = dto.Item_ID
    Me.Inventory = dto.Inventory
    Me.Invoice_Qty = dto.Invoice_Qty
    Me.Order_Qty = dto.Order_Qty
    Me.Ship_DT = dto.Ship_DT
    Me.Product_Exp_DT = dto.Product_Exp_DT
    Me.Current_Min_Qty = dto.Current_Min_Qty
    Me.Current_Max_Qty = dto.Current_Max_Qty
    Me.PO_BackOrdered_NR = dto.PO_BackOrdered_NR
    Me.Current_Min_Order_Qty_NR = dto.Current_Min_Order_Qty_NR
    Me.Current_Order_Multiplier_NR = dto.Current_Order_Multiplier_NR
    Me.Skid_NR = dto.Skid_NR
    Me.Primary_Warehouse_YN = dto.Primary_Warehouse_YN
    Me.Case_Qty_NR = dto.Case_Qty_NR
    Me.EndDataLoad()

    ' With Accept True, the baseline is set after EndDataLoad, so each Original* property equals
    ' the loaded value; with False, the previous baseline stays and the loaded values read as
    ' changes against it.
    If Accept = True Then
      AcceptChanges()
    End If

    ' Child DTO loading runs last, after the baseline step, whichever Accept value was passed.
    Me.LoadDataInChildDtos()

  End Sub

  ''' <summary>
  ''' Builds a fresh DTO on every call rather than reusing the one passed to LoadDataFromDto.
  ''' </summary>
  Public Function GetDto() As PosCommon.dtoV_InventoryLocator

    m_Dto = New PosCommon.dtoV_InventoryLocator()
    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    ' IsInserted takes precedence: an inserted row is flagged only as inserted, and HasChanges is
    ' set on the DTO only for a row that is not inserted; IsDeleted is copied in either case.
    If IsInserted Then
      m_Dto.IsInserted = True
    Else
      If HasChanges Then
        m_Dto.HasChanges = True
      End If
    End If
    m_Dto.Warehouse_ID = Me.Warehouse_ID
    m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
    m_Dto.Item_ID = Me.Item_ID
    m_Dto.Inventory = Me.Inventory
    m_Dto.Invoice_Qty = Me.Invoice_Qty
    m_Dto.Order_Qty = Me.Order_Qty
    m_Dto.Ship_DT = Me.Ship_DT
    m_Dto.Product_Exp_DT = Me.Product_Exp_DT
    m_Dto.Current_Min_Qty = Me.Current_Min_Qty
    m_Dto.Current_Max_Qty = Me.Current_Max_Qty
    m_Dto.PO_BackOrdered_NR = Me.PO_BackOrdered_NR
    m_Dto.Current_Min_Order_Qty_NR = Me.Current_Min_Order_Qty_NR
    m_Dto.Current_Order_Multiplier_NR = Me.Current_Order_Multiplier_NR
    m_Dto.Skid_NR = Me.Skid_NR
    m_Dto.Primary_Warehouse_YN = Me.Primary_Warehouse_YN
    m_Dto.Case_Qty_NR = Me.Case_Qty_NR
    ' Runs after the scalar fields are copied and before m_Dto is returned, so it works on the DTO
    ' being built.
    Call GetChildDtos()

    Return m_Dto

  End Function

  ''' <summary>
  ''' Builds the copy through the parameterless constructor and the public setters, so the clone
  ''' raises its own change notifications. It gets a new DtoGUID, and IsDeleted, ParentList and the
  ''' baseline values are not copied from this object.
  ''' </summary>
  Public Function GetClone() As V_InventoryLocator

    Dim cClone As V_InventoryLocator = New V_InventoryLocator()
    cClone.DtoGUID = System.Guid.NewGuid()
    cClone.Warehouse_ID = Me.Warehouse_ID
    cClone.Warehouse_Name_TX = Me.Warehouse_Name_TX
    cClone.Item_ID = Me.Item_ID
    cClone.Inventory = Me.Inventory
    cClone.Invoice_Qty = Me.Invoice_Qty
    cClone.Order_Qty = Me.Order_Qty
    cClone.Ship_DT = Me.Ship_DT
    cClone.Product_Exp_DT = Me.Product_Exp_DT
    cClone.Current_Min_Qty = Me.Current_Min_Qty
    cClone.Current_Max_Qty = Me.Current_Max_Qty
    cClone.PO_BackOrdered_NR = Me.PO_BackOrdered_NR
    cClone.Current_Min_Order_Qty_NR = Me.Current_Min_Order_Qty_NR
    cClone.Current_Order_Multiplier_NR = Me.Current_Order_Multiplier_NR
    cClone.Skid_NR = Me.Skid_NR
    cClone.Primary_Warehouse_YN = Me.Primary_Warehouse_YN
    cClone.Case_Qty_NR = Me.Case_Qty_NR

    Return cClone

  End Function

#End Region ' DTO Support

End Class
