' Holds one warehouse inventory row as a bindable object derived from BaseBizDataObject:
' warehouse, location slot, item, quantities, dates, costs and descriptive text. Data comes in
' from a dtoV_Warehouse_Inventory through LoadDataFromDto and goes out through GetDto, and each
' property setter raises a change notification only when the value really changes. Three parallel
' field sets are kept: the current values, a snapshot that BeginEdit takes and CancelEdit
' restores, and an accepted baseline that AcceptChanges refreshes and the Original properties
' expose. An object can belong to a V_Warehouse_InventoryCollection, and that link is used to
' remove a new row on cancel and to look up the transfer quantity for its item.
Imports GalriVik
Imports PosCommon

''' <summary>
''' Each instance is one inventory row, and its key (PkId) is the item identifier alone, not the
''' warehouse or location.
''' </summary>
Public Class V_Warehouse_Inventory
    Inherits BaseBizDataObject

#Region "Class Data Members"

    ''' <summary>
    ''' Pairs this object with its DTO. It is copied from the DTO on load, written into every DTO
    ''' that GetDto builds, and replaced with a fresh Guid in each clone.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO most recently loaded or built. GetDto overwrites it with a new instance on
    ''' every call, so a DTO passed to LoadDataFromDto is never updated in place.
    ''' </summary>
    Private m_Dto As dtoV_Warehouse_Inventory
    ''' <summary>
    ''' These are the current values behind the public properties. The parameterized constructor and
    ''' CancelEdit write them directly, and AcceptChanges and BeginEdit read them directly, so none
    ''' of those paths raise notifications.
    ''' </summary>
    Private m_Warehouse_ID As Decimal?
    Private m_Warehouse_Name_TX As String
    Private m_Warehouse_Location_ID As Decimal?
    Private m_Location_Name_TX As String
    Private m_Loc_Row_ID As Decimal?
    Private m_Loc_Level_ID As Decimal?
    Private m_Loc_Bin_ID As Decimal?
    Private m_Item_ID As Decimal?
    Private m_Inventory As Decimal?
    Private m_Invoice_Qty As Decimal?
    Private m_Order_Qty As Decimal?
    Private m_Ship_DT As Date?
    Private m_Product_Exp_DT As Date?
    Private m_AvgCost As Decimal?
    Private m_Last_Cost As Decimal?
    Private m_Unit_TX As String
    Private m_Name_TX As String
    Private m_Mfg_Name_Tx As String
    Private m_Category_Name_Tx As String
    Private m_Dept_Name_Tx As String
    Private m_Size_Tx As String
    Private m_Case_Qty_Nr As Decimal?
    Private m_ItemNum As String

    'save the original data when BeginEdit is called
    'also save the original data when object is de-serialized
    Private m_OldWarehouse_ID As Decimal?
    Private m_OldWarehouse_Name_TX As String
    Private m_OldWarehouse_Location_ID As Decimal?
    Private m_OldLocation_Name_TX As String
    Private m_OldLoc_Row_ID As Decimal?
    Private m_OldLoc_Level_ID As Decimal?
    Private m_OldLoc_Bin_ID As Decimal?
    Private m_OldItem_ID As Decimal?
    Private m_OldInventory As Decimal?
    Private m_OldInvoice_Qty As Decimal?
    Private m_OldOrder_Qty As Decimal?
    Private m_OldShip_DT As Date?
    Private m_OldProduct_Exp_DT As Date?
    Private m_OldAvgCost As Decimal?
    Private m_OldLast_Cost As Decimal?
    Private m_OldUnit_TX As String
    Private m_OldName_TX As String
    Private m_OldMfg_Name_Tx As String
    Private m_OldCategory_Name_Tx As String
    Private m_OldDept_Name_Tx As String
    Private m_OldSize_Tx As String
    Private m_OldCase_Qty_Nr As Decimal?
    Private m_OldItemNum As String

    'these objects hold the original data and will be updated 
    'when AcceptChanges is called (on successful save to the backend database) 
    Private m_OrgWarehouse_ID As Decimal?
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgWarehouse_Location_ID As Decimal?
    Private m_OrgLocation_Name_TX As String
    Private m_OrgLoc_Row_ID As Decimal?
    Private m_OrgLoc_Level_ID As Decimal?
    Private m_OrgLoc_Bin_ID As Decimal?
    Private m_OrgItem_ID As Decimal?
    Private m_OrgInventory As Decimal?
    Private m_OrgInvoice_Qty As Decimal?
    Private m_OrgOrder_Qty As Decimal?
    Private m_OrgShip_DT As Date?
    Private m_OrgProduct_Exp_DT As Date?
    Private m_OrgAvgCost As Decimal?
    Private m_OrgLast_Cost As Decimal?
    Private m_OrgUnit_TX As String
    Private m_OrgName_TX As String
    Private m_OrgMfg_Name_Tx As String
    Private m_OrgCategory_Name_Tx As String
    Private m_OrgDept_Name_Tx As String
    Private m_OrgSize_Tx As String
    Private m_OrgCase_Qty_Nr As Decimal?
    Private m_OrgItemNum As String

#End Region 'Class Data Members

#Region " Read-Only Fields "

    ''' <summary>
    ''' Joins size and unit with one space, reading through the properties. A missing part becomes
    ''' an empty string in the concatenation, so Size_Tx "12" with Unit_TX Nothing gives "12 ", and
    ''' when both are missing the result is a single space.
    ''' </summary>
    Public ReadOnly Property SizeAndUnit() As String
        Get
            Return Me.Size_Tx + " " + Me.Unit_TX
        End Get
    End Property


#End Region

#Region "Property Methods"
    ''' <summary>
    ''' Same pattern with a slash separator: department "A" and category "B" give "A / B", and a
    ''' missing department gives " / B". No notification is raised for this property when either
    ''' part changes.
    ''' </summary>
    Public ReadOnly Property DeptAndCat() As String
        Get
            Return Me.Dept_Name_Tx + " / " + Me.Category_Name_Tx
        End Get
    End Property
#End Region

#Region "Class Property Declarations"

    ''' <summary>
    ''' Plain setter with no equality check and no notification. LoadDataFromDto and GetClone assign
    ''' it.
    ''' </summary>
    Public Property DtoGUID() As Guid

        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set

    End Property

    ''' <summary>
    ''' The getter returns Nothing or the value, which is the same as returning the field. The
    ''' setter assigns and notifies in only three cases: Nothing to a value, a value to Nothing, or
    ''' one value to a different one. Setting an unchanged value does nothing. Decimal equality
    ''' ignores trailing zeros, so replacing 5.0 with 5.00 is treated as no change: the new scale is
    ''' not stored and no notification fires.
    ''' </summary>
    Public Property Warehouse_ID() As Decimal?

        Get
            If m_Warehouse_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Warehouse_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Warehouse_ID Is Nothing Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID IsNot Nothing And Value Is Nothing Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (Value IsNot Nothing AndAlso m_Warehouse_ID IsNot Nothing) AndAlso Not Value.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set

    End Property

    ''' <summary>
    ''' String setters treat Nothing and the empty string as the same empty state. Going from
    ''' Nothing to "" matches none of the three branches, so the field keeps Nothing and nothing
    ''' fires, while going from "A" to "" stores "" and notifies. The non-empty comparison is
    ''' ordinal and case-sensitive, so "a" replacing "A" counts as a change.
    ''' </summary>
    Public Property Warehouse_Name_TX() As String

        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX)) AndAlso Not Value.Equals(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Follows the Warehouse_ID rules. LoadDataFromDto, GetDto and GetClone all pass this value
    ''' through the property, so each of them goes through the notify-on-change check.
    ''' </summary>
    Public Property Warehouse_Location_ID() As Decimal?

        Get
            If m_Warehouse_Location_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Warehouse_Location_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Warehouse_Location_ID Is Nothing Then
                m_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf m_Warehouse_Location_ID IsNot Nothing And Value Is Nothing Then
                m_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf (Value IsNot Nothing AndAlso m_Warehouse_Location_ID IsNot Nothing) AndAlso Not Value.Equals(m_Warehouse_Location_ID) Then
                m_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Warehouse_Location_ID")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Same empty-equals-Nothing rule as Warehouse_Name_TX. Loading a DTO whose value is "" leaves
    ''' a field that holds Nothing untouched.
    ''' </summary>
    Public Property Location_Name_TX() As String

        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Location_Name_TX) Then
                m_Location_Name_TX = Value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Location_Name_TX = Value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX)) AndAlso Not Value.Equals(m_Location_Name_TX) Then
                m_Location_Name_TX = Value
                NotifyPropertyChanged("Location_Name_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Row, level and bin are separate nullable numbers with no cross-check here. Any one of them
    ''' can be Nothing while the others hold values.
    ''' </summary>
    Public Property Loc_Row_ID() As Decimal?

        Get
            If m_Loc_Row_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Loc_Row_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Loc_Row_ID Is Nothing Then
                m_Loc_Row_ID = Value
                NotifyPropertyChanged("Loc_Row_ID")
            ElseIf m_Loc_Row_ID IsNot Nothing And Value Is Nothing Then
                m_Loc_Row_ID = Value
                NotifyPropertyChanged("Loc_Row_ID")
            ElseIf (Value IsNot Nothing AndAlso m_Loc_Row_ID IsNot Nothing) AndAlso Not Value.Equals(m_Loc_Row_ID) Then
                m_Loc_Row_ID = Value
                NotifyPropertyChanged("Loc_Row_ID")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Change detection is per field: moving the level from 2 to 3 raises "Loc_Level_ID" only, not
    ''' row or bin.
    ''' </summary>
    Public Property Loc_Level_ID() As Decimal?

        Get
            If m_Loc_Level_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Loc_Level_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Loc_Level_ID Is Nothing Then
                m_Loc_Level_ID = Value
                NotifyPropertyChanged("Loc_Level_ID")
            ElseIf m_Loc_Level_ID IsNot Nothing And Value Is Nothing Then
                m_Loc_Level_ID = Value
                NotifyPropertyChanged("Loc_Level_ID")
            ElseIf (Value IsNot Nothing AndAlso m_Loc_Level_ID IsNot Nothing) AndAlso Not Value.Equals(m_Loc_Level_ID) Then
                m_Loc_Level_ID = Value
                NotifyPropertyChanged("Loc_Level_ID")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Clearing a bin that holds a value takes the second branch and notifies. Clearing one that is
    ''' already Nothing does nothing.
    ''' </summary>
    Public Property Loc_Bin_ID() As Decimal?

        Get
            If m_Loc_Bin_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Loc_Bin_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Loc_Bin_ID Is Nothing Then
                m_Loc_Bin_ID = Value
                NotifyPropertyChanged("Loc_Bin_ID")
            ElseIf m_Loc_Bin_ID IsNot Nothing And Value Is Nothing Then
                m_Loc_Bin_ID = Value
                NotifyPropertyChanged("Loc_Bin_ID")
            ElseIf (Value IsNot Nothing AndAlso m_Loc_Bin_ID IsNot Nothing) AndAlso Not Value.Equals(m_Loc_Bin_ID) Then
                m_Loc_Bin_ID = Value
                NotifyPropertyChanged("Loc_Bin_ID")
            End If
        End Set

    End Property

    ''' <summary>
    ''' This is also the object's key through PkId and the value TransferQty matches against
    ''' transfer details, so changing it changes both.
    ''' </summary>
    Public Property Item_ID() As Decimal?

        Get
            If m_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID IsNot Nothing And Value Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Value IsNot Nothing AndAlso m_Item_ID IsNot Nothing) AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Stored as given. The setter does no range check, so negative or fractional quantities are
    ''' accepted as long as they differ from the current value.
    ''' </summary>
    Public Property Inventory() As Decimal?

        Get
            If m_Inventory Is Nothing Then
                Return Nothing
            Else
                Return m_Inventory.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Inventory Is Nothing Then
                m_Inventory = Value
                NotifyPropertyChanged("Inventory")
            ElseIf m_Inventory IsNot Nothing And Value Is Nothing Then
                m_Inventory = Value
                NotifyPropertyChanged("Inventory")
            ElseIf (Value IsNot Nothing AndAlso m_Inventory IsNot Nothing) AndAlso Not Value.Equals(m_Inventory) Then
                m_Inventory = Value
                NotifyPropertyChanged("Inventory")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Nothing and zero are distinct here, so setting 0 on a field that holds Nothing counts as a
    ''' change and notifies.
    ''' </summary>
    Public Property Invoice_Qty() As Decimal?

        Get
            If m_Invoice_Qty Is Nothing Then
                Return Nothing
            Else
                Return m_Invoice_Qty.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Invoice_Qty Is Nothing Then
                m_Invoice_Qty = Value
                NotifyPropertyChanged("Invoice_Qty")
            ElseIf m_Invoice_Qty IsNot Nothing And Value Is Nothing Then
                m_Invoice_Qty = Value
                NotifyPropertyChanged("Invoice_Qty")
            ElseIf (Value IsNot Nothing AndAlso m_Invoice_Qty IsNot Nothing) AndAlso Not Value.Equals(m_Invoice_Qty) Then
                m_Invoice_Qty = Value
                NotifyPropertyChanged("Invoice_Qty")
            End If
        End Set

    End Property

    ''' <summary>
    ''' This class neither computes nor enforces any relation between this value and Inventory or
    ''' Invoice_Qty.
    ''' </summary>
    Public Property Order_Qty() As Decimal?

        Get
            If m_Order_Qty Is Nothing Then
                Return Nothing
            Else
                Return m_Order_Qty.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Order_Qty Is Nothing Then
                m_Order_Qty = Value
                NotifyPropertyChanged("Order_Qty")
            ElseIf m_Order_Qty IsNot Nothing And Value Is Nothing Then
                m_Order_Qty = Value
                NotifyPropertyChanged("Order_Qty")
            ElseIf (Value IsNot Nothing AndAlso m_Order_Qty IsNot Nothing) AndAlso Not Value.Equals(m_Order_Qty) Then
                m_Order_Qty = Value
                NotifyPropertyChanged("Order_Qty")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Dates compare on their full value, including the time of day, so moving only the time is
    ''' still a change and notifies.
    ''' </summary>
    Public Property Ship_DT() As Date?

        Get
            If m_Ship_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Ship_DT.Value
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value IsNot Nothing And m_Ship_DT Is Nothing Then
                m_Ship_DT = Value
                NotifyPropertyChanged("Ship_DT")
            ElseIf m_Ship_DT IsNot Nothing And Value Is Nothing Then
                m_Ship_DT = Value
                NotifyPropertyChanged("Ship_DT")
            ElseIf (Value IsNot Nothing AndAlso m_Ship_DT IsNot Nothing) AndAlso Not Value.Equals(m_Ship_DT) Then
                m_Ship_DT = Value
                NotifyPropertyChanged("Ship_DT")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Same nullable-date rules as Ship_DT. No ordering between the ship and expiry dates is
    ''' checked.
    ''' </summary>
    Public Property Product_Exp_DT() As Date?

        Get
            If m_Product_Exp_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Product_Exp_DT.Value
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value IsNot Nothing And m_Product_Exp_DT Is Nothing Then
                m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf m_Product_Exp_DT IsNot Nothing And Value Is Nothing Then
                m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf (Value IsNot Nothing AndAlso m_Product_Exp_DT IsNot Nothing) AndAlso Not Value.Equals(m_Product_Exp_DT) Then
                m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Decimal keeps exact base-ten amounts, so 1.10 replacing 1.1 is equal and silent, while 1.10
    ''' replacing 1.11 notifies.
    ''' </summary>
    Public Property AvgCost() As Decimal?

        Get
            If m_AvgCost Is Nothing Then
                Return Nothing
            Else
                Return m_AvgCost.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_AvgCost Is Nothing Then
                m_AvgCost = Value
                NotifyPropertyChanged("AvgCost")
            ElseIf m_AvgCost IsNot Nothing And Value Is Nothing Then
                m_AvgCost = Value
                NotifyPropertyChanged("AvgCost")
            ElseIf (Value IsNot Nothing AndAlso m_AvgCost IsNot Nothing) AndAlso Not Value.Equals(m_AvgCost) Then
                m_AvgCost = Value
                NotifyPropertyChanged("AvgCost")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Independent of AvgCost; nothing in this class recomputes one from the other.
    ''' </summary>
    Public Property Last_Cost() As Decimal?

        Get
            If m_Last_Cost Is Nothing Then
                Return Nothing
            Else
                Return m_Last_Cost.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Last_Cost Is Nothing Then
                m_Last_Cost = Value
                NotifyPropertyChanged("Last_Cost")
            ElseIf m_Last_Cost IsNot Nothing And Value Is Nothing Then
                m_Last_Cost = Value
                NotifyPropertyChanged("Last_Cost")
            ElseIf (Value IsNot Nothing AndAlso m_Last_Cost IsNot Nothing) AndAlso Not Value.Equals(m_Last_Cost) Then
                m_Last_Cost = Value
                NotifyPropertyChanged("Last_Cost")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Feeds SizeAndUnit, but a change raises only "Unit_TX", not "SizeAndUnit".
    ''' </summary>
    Public Property Unit_TX() As String

        Get
            Return m_Unit_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_TX) Then
                m_Unit_TX = Value
                NotifyPropertyChanged("Unit_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_TX) And String.IsNullOrEmpty(Value) Then
                m_Unit_TX = Value
                NotifyPropertyChanged("Unit_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_TX)) AndAlso Not Value.Equals(m_Unit_TX) Then
                m_Unit_TX = Value
                NotifyPropertyChanged("Unit_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Whitespace counts as content, because " " is not empty to IsNullOrEmpty. So replacing ""
    ''' with " " stores the new value and notifies.
    ''' </summary>
    Public Property Name_TX() As String

        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX)) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Because the comparison is case-sensitive, a change in case alone, such as "abc" to "ABC",
    ''' still notifies.
    ''' </summary>
    Public Property Mfg_Name_Tx() As String

        Get
            Return m_Mfg_Name_Tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mfg_Name_Tx) Then
                m_Mfg_Name_Tx = Value
                NotifyPropertyChanged("Mfg_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Mfg_Name_Tx) And String.IsNullOrEmpty(Value) Then
                m_Mfg_Name_Tx = Value
                NotifyPropertyChanged("Mfg_Name_Tx")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mfg_Name_Tx)) AndAlso Not Value.Equals(m_Mfg_Name_Tx) Then
                m_Mfg_Name_Tx = Value
                NotifyPropertyChanged("Mfg_Name_Tx")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Second half of DeptAndCat. A change raises only "Category_Name_Tx".
    ''' </summary>
    Public Property Category_Name_Tx() As String

        Get
            Return m_Category_Name_Tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category_Name_Tx) Then
                m_Category_Name_Tx = Value
                NotifyPropertyChanged("Category_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Category_Name_Tx) And String.IsNullOrEmpty(Value) Then
                m_Category_Name_Tx = Value
                NotifyPropertyChanged("Category_Name_Tx")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_Tx)) AndAlso Not Value.Equals(m_Category_Name_Tx) Then
                m_Category_Name_Tx = Value
                NotifyPropertyChanged("Category_Name_Tx")
            End If
        End Set

    End Property

    ''' <summary>
    ''' First half of DeptAndCat; follows the same empty-equals-Nothing rule as the other text
    ''' fields.
    ''' </summary>
    Public Property Dept_Name_Tx() As String

        Get
            Return m_Dept_Name_Tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_Tx) Then
                m_Dept_Name_Tx = Value
                NotifyPropertyChanged("Dept_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_Tx) And String.IsNullOrEmpty(Value) Then
                m_Dept_Name_Tx = Value
                NotifyPropertyChanged("Dept_Name_Tx")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_Tx)) AndAlso Not Value.Equals(m_Dept_Name_Tx) Then
                m_Dept_Name_Tx = Value
                NotifyPropertyChanged("Dept_Name_Tx")
            End If
        End Set

    End Property

    ''' <summary>
    ''' First half of SizeAndUnit; a change raises only "Size_Tx".
    ''' </summary>
    Public Property Size_Tx() As String

        Get
            Return m_Size_Tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_Tx) Then
                m_Size_Tx = Value
                NotifyPropertyChanged("Size_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Size_Tx) And String.IsNullOrEmpty(Value) Then
                m_Size_Tx = Value
                NotifyPropertyChanged("Size_Tx")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_Tx)) AndAlso Not Value.Equals(m_Size_Tx) Then
                m_Size_Tx = Value
                NotifyPropertyChanged("Size_Tx")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Units per case as TransferCaseQty uses it. There, Nothing or 0 means no conversion, so the
    ''' transfer quantity is reported in units.
    ''' </summary>
    Public Property Case_Qty_Nr() As Decimal?

        Get
            If m_Case_Qty_Nr Is Nothing Then
                Return Nothing
            Else
                Return m_Case_Qty_Nr.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Case_Qty_Nr Is Nothing Then
                m_Case_Qty_Nr = Value
                NotifyPropertyChanged("Case_Qty_Nr")
            ElseIf m_Case_Qty_Nr IsNot Nothing And Value Is Nothing Then
                m_Case_Qty_Nr = Value
                NotifyPropertyChanged("Case_Qty_Nr")
            ElseIf (Value IsNot Nothing AndAlso m_Case_Qty_Nr IsNot Nothing) AndAlso Not Value.Equals(m_Case_Qty_Nr) Then
                m_Case_Qty_Nr = Value
                NotifyPropertyChanged("Case_Qty_Nr")
            End If
        End Set

    End Property

    ''' <summary>
    ''' A text value separate from the numeric Item_ID. PkId and TransferQty use Item_ID, not this.
    ''' </summary>
    Public Property ItemNum() As String

        Get
            Return m_ItemNum
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemNum) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(Value) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemNum)) AndAlso Not Value.Equals(m_ItemNum) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            End If
        End Set

    End Property

#End Region 'Class Property Declarations

#Region "Previous/Original Property Values"

    ''' <summary>
    ''' Shows the baseline from the last AcceptChanges, not the BeginEdit snapshot. Compare it with
    ''' Warehouse_ID to see whether the value changed since the last accept.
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


    Public ReadOnly Property OriginalWarehouse_Location_ID() As Decimal?
        Get
            Return m_OrgWarehouse_Location_ID
        End Get
    End Property


    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get
            Return m_OrgLocation_Name_TX
        End Get
    End Property


    Public ReadOnly Property OriginalLoc_Row_ID() As Decimal?
        Get
            Return m_OrgLoc_Row_ID
        End Get
    End Property


    Public ReadOnly Property OriginalLoc_Level_ID() As Decimal?
        Get
            Return m_OrgLoc_Level_ID
        End Get
    End Property


    Public ReadOnly Property OriginalLoc_Bin_ID() As Decimal?
        Get
            Return m_OrgLoc_Bin_ID
        End Get
    End Property


    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property


    ''' <summary>
    ''' Together with Inventory, this gives the quantity change since the last accept: a baseline of
    ''' 10 and a current value of 7 means 3 fewer. Either side may be Nothing.
    ''' </summary>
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


    Public ReadOnly Property OriginalAvgCost() As Decimal?
        Get
            Return m_OrgAvgCost
        End Get
    End Property


    Public ReadOnly Property OriginalLast_Cost() As Decimal?
        Get
            Return m_OrgLast_Cost
        End Get
    End Property


    Public ReadOnly Property OriginalUnit_TX() As String
        Get
            Return m_OrgUnit_TX
        End Get
    End Property


    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property


    Public ReadOnly Property OriginalMfg_Name_Tx() As String
        Get
            Return m_OrgMfg_Name_Tx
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


    Public ReadOnly Property OriginalSize_Tx() As String
        Get
            Return m_OrgSize_Tx
        End Get
    End Property


    Public ReadOnly Property OriginalCase_Qty_Nr() As Decimal?
        Get
            Return m_OrgCase_Qty_Nr
        End Get
    End Property


    ''' <summary>
    ''' Like every Original property, this is Nothing on an object built by the parameterized
    ''' constructor until AcceptChanges runs.
    ''' </summary>
    Public ReadOnly Property OriginalItemNum() As String
        Get
            Return m_OrgItemNum
        End Get
    End Property

#End Region


#Region "Class Methods"

    ''' <summary>
    ''' Parameterless constructor used by GetClone and by callers that fill the object afterwards.
    ''' It hands setup to LoadNew, which the parameterized constructor does not call.
    ''' </summary>
    Public Sub New()

        Me.LoadNew()

    End Sub

    ''' <summary>
    ''' Fills the current-value fields directly, so no change notifications fire and an empty string
    ''' is stored as given rather than folded into Nothing. The Original and snapshot fields stay
    ''' Nothing, and LoadNew is not called.
    ''' </summary>
    Public Sub New(ByVal nWarehouse_ID As Decimal?, ByVal nWarehouse_Name_TX As String, ByVal nWarehouse_Location_ID As Decimal?, ByVal nLocation_Name_TX As String, ByVal nLoc_Row_ID As Decimal?, ByVal nLoc_Level_ID As Decimal?, ByVal nLoc_Bin_ID As Decimal?, ByVal nItem_ID As Decimal?, ByVal nInventory As Decimal?, ByVal nInvoice_Qty As Decimal?, ByVal nOrder_Qty As Decimal?, ByVal nShip_DT As Date?, ByVal nProduct_Exp_DT As Date?, ByVal nAvgCost As Decimal?, ByVal nLast_Cost As Decimal?, ByVal nUnit_TX As String, ByVal nName_TX As String, ByVal nMfg_Name_Tx As String, ByVal nCategory_Name_Tx As String, ByVal nDept_Name_Tx As String, ByVal nSize_Tx As String, ByVal nCase_Qty_Nr As Decimal?, ByVal nItemNum As String)

        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Warehouse_Location_ID = nWarehouse_Location_ID
        m_Location_Name_TX = nLocation_Name_TX
        m_Loc_Row_ID = nLoc_Row_ID
        m_Loc_Level_ID = nLoc_Level_ID
        m_Loc_Bin_ID = nLoc_Bin_ID
        m_Item_ID = nItem_ID
        m_Inventory = nInventory
        m_Invoice_Qty = nInvoice_Qty
        m_Order_Qty = nOrder_Qty
        m_Ship_DT = nShip_DT
        m_Product_Exp_DT = nProduct_Exp_DT
        m_AvgCost = nAvgCost
        m_Last_Cost = nLast_Cost
        m_Unit_TX = nUnit_TX
        m_Name_TX = nName_TX
        m_Mfg_Name_Tx = nMfg_Name_Tx
        m_Category_Name_Tx = nCategory_Name_Tx
        m_Dept_Name_Tx = nDept_Name_Tx
        m_Size_Tx = nSize_Tx
        m_Case_Qty_Nr = nCase_Qty_Nr
        m_ItemNum = nItemNum

    End Sub

    ''' <summary>
    ''' Loads and accepts in one step, so the baseline becomes the loaded values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Warehouse_Inventory)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The order of steps matters. StartDataLoad and EndDataLoad bracket the bulk assignment,
    ''' AcceptChanges then copies the loaded values into the baseline, and child DTOs load last. dto
    ''' must not be Nothing, because its DtoGUID is read straight away.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Warehouse_Inventory, ByVal Accept As Boolean)

        Me.StartDataLoad()
        ' Keeps the source DTO; GetDto later replaces this reference with a new one.
        m_Dto = dto
        DtoGUID = dto.DtoGUID

        Me.IsDeleted = dto.IsDeleted

        ' Values go through the setters, so their change checks apply. In particular, an empty
        ' string from the DTO does not overwrite a field that holds Nothing.
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Warehouse_Location_ID = dto.Warehouse_Location_ID
        Me.Location_Name_TX = dto.Location_Name_TX
        Me.Loc_Row_ID = dto.Loc_Row_ID
        Me.Loc_Level_ID = dto.Loc_Level_ID
        Me.Loc_Bin_ID = dto.Loc_Bin_ID
        Me.Item_ID = dto.Item_ID
        Me.Inventory = dto.Inventory
        Me.Invoice_Qty = dto.Invoice_Qty
        Me.Order_Qty = dto.Order_Qty
        Me.Ship_DT = dto.Ship_DT
        Me.Product_Exp_DT = dto.Product_Exp_DT
        Me.AvgCost = dto.AvgCost
        Me.Last_Cost = dto.Last_Cost
        Me.Unit_TX = dto.Unit_TX
        Me.Name_TX = dto.Name_TX
        Me.Mfg_Name_Tx = dto.Mfg_Name_Tx
        Me.Category_Name_Tx = dto.Category_Name_Tx
        Me.Dept_Name_Tx = dto.Dept_Name_Tx
        Me.Size_Tx = dto.Size_Tx
        Me.Case_Qty_Nr = dto.Case_Qty_Nr
        Me.ItemNum = dto.ItemNum

        Me.EndDataLoad()
        ' With Accept False the baseline keeps its earlier values, so the Original properties
        ' still show the state from before this load.
        If Accept Then
            Me.AcceptChanges()
        End If
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Copies every current value into the baseline before the base class's own accept runs. It
    ''' does not touch the BeginEdit snapshot or m_Editing, so a later CancelEdit can still roll
    ''' back past an accept.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgWarehouse_Location_ID = m_Warehouse_Location_ID
        m_OrgLocation_Name_TX = m_Location_Name_TX
        m_OrgLoc_Row_ID = m_Loc_Row_ID
        m_OrgLoc_Level_ID = m_Loc_Level_ID
        m_OrgLoc_Bin_ID = m_Loc_Bin_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgInventory = m_Inventory
        m_OrgInvoice_Qty = m_Invoice_Qty
        m_OrgOrder_Qty = m_Order_Qty
        m_OrgShip_DT = m_Ship_DT
        m_OrgProduct_Exp_DT = m_Product_Exp_DT
        m_OrgAvgCost = m_AvgCost
        m_OrgLast_Cost = m_Last_Cost
        m_OrgUnit_TX = m_Unit_TX
        m_OrgName_TX = m_Name_TX
        m_OrgMfg_Name_Tx = m_Mfg_Name_Tx
        m_OrgCategory_Name_Tx = m_Category_Name_Tx
        m_OrgDept_Name_Tx = m_Dept_Name_Tx
        m_OrgSize_Tx = m_Size_Tx
        m_OrgCase_Qty_Nr = m_Case_Qty_Nr
        m_OrgItemNum = m_ItemNum
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Takes the snapshot only on the first call. Repeated or nested calls while editing keep that
    ''' first snapshot, so CancelEdit returns to the state before the outermost BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldWarehouse_Location_ID = m_Warehouse_Location_ID
            m_OldLocation_Name_TX = m_Location_Name_TX
            m_OldLoc_Row_ID = m_Loc_Row_ID
            m_OldLoc_Level_ID = m_Loc_Level_ID
            m_OldLoc_Bin_ID = m_Loc_Bin_ID
            m_OldItem_ID = m_Item_ID
            m_OldInventory = m_Inventory
            m_OldInvoice_Qty = m_Invoice_Qty
            m_OldOrder_Qty = m_Order_Qty
            m_OldShip_DT = m_Ship_DT
            m_OldProduct_Exp_DT = m_Product_Exp_DT
            m_OldAvgCost = m_AvgCost
            m_OldLast_Cost = m_Last_Cost
            m_OldUnit_TX = m_Unit_TX
            m_OldName_TX = m_Name_TX
            m_OldMfg_Name_Tx = m_Mfg_Name_Tx
            m_OldCategory_Name_Tx = m_Category_Name_Tx
            m_OldDept_Name_Tx = m_Dept_Name_Tx
            m_OldSize_Tx = m_Size_Tx
            m_OldCase_Qty_Nr = m_Case_Qty_Nr
            m_OldItemNum = m_ItemNum
        End If
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Restores the fields directly from the snapshot without raising notifications, so bound views
    ''' are not told by these lines. The restore happens only while editing; the removal below does
    ''' not depend on it.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Warehouse_Location_ID = m_OldWarehouse_Location_ID
            m_Location_Name_TX = m_OldLocation_Name_TX
            m_Loc_Row_ID = m_OldLoc_Row_ID
            m_Loc_Level_ID = m_OldLoc_Level_ID
            m_Loc_Bin_ID = m_OldLoc_Bin_ID
            m_Item_ID = m_OldItem_ID
            m_Inventory = m_OldInventory
            m_Invoice_Qty = m_OldInvoice_Qty
            m_Order_Qty = m_OldOrder_Qty
            m_Ship_DT = m_OldShip_DT
            m_Product_Exp_DT = m_OldProduct_Exp_DT
            m_AvgCost = m_OldAvgCost
            m_Last_Cost = m_OldLast_Cost
            m_Unit_TX = m_OldUnit_TX
            m_Name_TX = m_OldName_TX
            m_Mfg_Name_Tx = m_OldMfg_Name_Tx
            m_Category_Name_Tx = m_OldCategory_Name_Tx
            m_Dept_Name_Tx = m_OldDept_Name_Tx
            m_Size_Tx = m_OldSize_Tx
            m_Case_Qty_Nr = m_OldCase_Qty_Nr
            m_ItemNum = m_OldItemNum
        End If
        ' A new object that has a parent list is removed from that list on cancel, even when no
        ' edit was in progress, so cancelling a freshly added row discards it from the collection.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False

    End Sub

    ''' <summary>
    ''' The key is Item_ID alone, boxed. It is Nothing when Item_ID is Nothing, and rows with the
    ''' same Item_ID in different locations give equal keys.
    ''' </summary>
    Public ReadOnly Overrides Property PkId() As Object
        Get
            Return Me.Item_ID
        End Get
    End Property

    ''' <summary>
    ''' Builds a fresh DTO on every call and stores it in m_Dto before returning it. GetChildDtos
    ''' runs only after all the scalar fields have been copied.
    ''' </summary>
    Public Function GetDto() As dtoV_Warehouse_Inventory

        m_Dto = New dtoV_Warehouse_Inventory
        m_Dto.DtoGUID = DtoGUID

        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes priority: an inserted object that also has changes sets only IsInserted,
        ' leaving the DTO's HasChanges at its default.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Warehouse_ID = Me.Warehouse_ID
        m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        m_Dto.Warehouse_Location_ID = Me.Warehouse_Location_ID
        m_Dto.Location_Name_TX = Me.Location_Name_TX
        m_Dto.Loc_Row_ID = Me.Loc_Row_ID
        m_Dto.Loc_Level_ID = Me.Loc_Level_ID
        m_Dto.Loc_Bin_ID = Me.Loc_Bin_ID
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Inventory = Me.Inventory
        m_Dto.Invoice_Qty = Me.Invoice_Qty
        m_Dto.Order_Qty = Me.Order_Qty
        m_Dto.Ship_DT = Me.Ship_DT
        m_Dto.Product_Exp_DT = Me.Product_Exp_DT
        m_Dto.AvgCost = Me.AvgCost
        m_Dto.Last_Cost = Me.Last_Cost
        m_Dto.Unit_TX = Me.Unit_TX
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Mfg_Name_Tx = Me.Mfg_Name_Tx
        m_Dto.Category_Name_Tx = Me.Category_Name_Tx
        m_Dto.Dept_Name_Tx = Me.Dept_Name_Tx
        m_Dto.Size_Tx = Me.Size_Tx
        m_Dto.Case_Qty_Nr = Me.Case_Qty_Nr
        m_Dto.ItemNum = Me.ItemNum

        GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Copies the current values into a new object through its setters, so each non-empty value
    ''' raises a notification on the clone. The clone gets a new DtoGUID but no baseline, snapshot,
    ''' deleted flag or parent list. An empty string in the source stays Nothing in the clone.
    ''' </summary>
    Public Function GetClone() As V_Warehouse_Inventory

        Return New V_Warehouse_Inventory() With
                {
                .DtoGUID = Guid.NewGuid(),
                .Warehouse_ID = Me.Warehouse_ID,
                .Warehouse_Name_TX = Me.Warehouse_Name_TX,
                .Warehouse_Location_ID = Me.Warehouse_Location_ID,
                .Location_Name_TX = Me.Location_Name_TX,
                .Loc_Row_ID = Me.Loc_Row_ID,
                .Loc_Level_ID = Me.Loc_Level_ID,
                .Loc_Bin_ID = Me.Loc_Bin_ID,
                .Item_ID = Me.Item_ID,
                .Inventory = Me.Inventory,
                .Invoice_Qty = Me.Invoice_Qty,
                .Order_Qty = Me.Order_Qty,
                .Ship_DT = Me.Ship_DT,
                .Product_Exp_DT = Me.Product_Exp_DT,
                .AvgCost = Me.AvgCost,
                .Last_Cost = Me.Last_Cost,
                .Unit_TX = Me.Unit_TX,
                .Name_TX = Me.Name_TX,
                .Mfg_Name_Tx = Me.Mfg_Name_Tx,
                .Category_Name_Tx = Me.Category_Name_Tx,
                .Dept_Name_Tx = Me.Dept_Name_Tx,
                .Size_Tx = Me.Size_Tx,
                .Case_Qty_Nr = Me.Case_Qty_Nr,
                .ItemNum = Me.ItemNum
                }

    End Function

#End Region 'Class Methods

    ''' <summary>
    ''' Set directly or through ParentList. CancelEdit and TransferQty read it, and both allow it to
    ''' be Nothing.
    ''' </summary>
    Friend m_ParentList As V_Warehouse_InventoryCollection
    ''' <summary>
    ''' The setter stores the reference without notifying and does not add the object to the
    ''' collection.
    ''' </summary>
    Public Property ParentList() As V_Warehouse_InventoryCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_Warehouse_InventoryCollection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Scans the parent's transfer details and returns the Qty_NR of the first detail whose Item_ID
    ''' equals this row's; later matches are ignored. Returns 0 when any link in the chain is
    ''' Nothing or no detail matches. The scan runs again on every read.
    ''' </summary>
    Public ReadOnly Property TransferQty As Decimal
        Get
            If (Me.m_ParentList?.WarehouseTransferList?.TransferDtls IsNot Nothing) Then
                For Each transfer As TransferDtl In Me.m_ParentList.WarehouseTransferList.TransferDtls
                    ' Matching is by Item_ID only, not by warehouse or location, so every row of
                    ' the same item in the list reports the same transfer quantity.
                    If transfer.Item_ID = Item_ID Then
                        Return transfer.Qty_NR
                    End If
                Next
            End If
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Converts the transfer quantity into cases when a non-zero case size is known: TransferQty 24
    ''' with Case_Qty_Nr 12 gives 2, and 30 with 12 gives 2.5, with no rounding. When Case_Qty_Nr is
    ''' Nothing or 0, it returns the unit quantity, for example 24.
    ''' </summary>
    Public ReadOnly Property TransferCaseQty As Decimal
        Get
            ' The Nothing and zero checks come first so the division below never divides by zero.
            ' AndAlso skips the zero test when the value is Nothing.
            If (Case_Qty_Nr IsNot Nothing AndAlso Case_Qty_Nr <> 0) Then
                ' TransferQty is recomputed on each read, so this property can scan the transfer
                ' list up to three times. A zero transfer skips the division and returns 0.
                If (TransferQty <> 0) Then
                    Return TransferQty / Case_Qty_Nr
                End If
            End If
            Return TransferQty
        End Get
    End Property
End Class
