' Holds one row of an inventory report as an editable business object, keeping three copies of
' each column: the current values, an "Old" set that BeginEdit captures and CancelEdit restores,
' and an "Org" set that AcceptChanges captures and the Original properties expose. Data comes in
' through the field-by-field constructor, the property setters or LoadDataFromDto, and goes out
' through GetDto or GetClone. The setters raise NotifyPropertyChanged only when the stored value
' actually differs. LoadDataFromDto runs the setters between StartDataLoad and EndDataLoad, and
' only afterwards calls AcceptChanges, so the Original values match what was just loaded.
Option Explicit On
Option Strict On

Imports GalriVik
Imports PosCommon

Partial Public Class V_InventorySystemAdjustedToZeroReport
    Inherits BaseBizDataObject

#Region "Data Object Maintenance Variables"
#Region "Member Variables"
    ''' <summary>
    ''' Copied to and from the dto by LoadDataFromDto and GetDto; GetClone gives the copy a fresh
    ''' Guid instead of this value.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the dto most recently loaded or built; GetDto replaces it with a new instance on every
    ''' call rather than updating the one loaded.
    ''' </summary>
    Private m_Dto As dtoV_InventorySystemAdjustedToZeroReport
    'Column Variables
    Private m_Cost_Nr As System.Nullable(Of Decimal)
    Private m_Qty_Nr As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    Private m_Sub_Category As String
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Category As String
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Dept As String
    Private m_Warehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Inventory_Adjust_DT As System.Nullable(Of DateTime)
    Private m_UPC_TX As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Store_Name_TX As String

    'Original value variables used to find this row
    'in the database when UPDATE and DELETE operations are done
    'and original value has been changed in the object
    Private m_OldCost_Nr As System.Nullable(Of Decimal)
    ''' <summary>
    ''' In this class these are written only by BeginEdit, and only when no edit is already open,
    ''' and read only by CancelEdit to put the current values back.
    ''' </summary>
    Private m_OldQty_Nr As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OldSub_Category As String
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    Private m_OldCategory As String
    Private m_OldDept_ID As System.Nullable(Of Decimal)
    Private m_OldDept As String
    Private m_OldWarehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_OldLocation_Name_TX As String
    Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldInventory_Adjust_DT As System.Nullable(Of DateTime)
    Private m_OldUPC_TX As String
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldStore_Name_TX As String

    'Original value variables used to revert to original value
    'when object value is restored to it's original state
    Private m_OrgCost_Nr As System.Nullable(Of Decimal)
    ''' <summary>
    ''' In this class these are written by AcceptChanges and read through the Original properties,
    ''' so they lag behind the current values until AcceptChanges runs again.
    ''' </summary>
    Private m_OrgQty_Nr As System.Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OrgSub_Category As String
    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Private m_OrgCategory As String
    Private m_OrgDept_ID As System.Nullable(Of Decimal)
    Private m_OrgDept As String
    Private m_OrgWarehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_OrgLocation_Name_TX As String
    Private m_OrgWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgInventory_Adjust_DT As System.Nullable(Of DateTime)
    Private m_OrgUPC_TX As String
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Private m_OrgStore_Name_TX As String

#End Region
#End Region

#Region "Parent Object Reference"
    ''' <summary>
    ''' Friend so the owning collection can set it directly; CancelEdit uses it to take a new,
    ''' unsaved object back out of the list.
    ''' </summary>
    Friend m_ParentList As V_InventorySystemAdjustedToZeroReportCollection

    ''' <summary>
    ''' Plain accessor with no change notification; assigning it does not add this object to the
    ''' collection.
    ''' </summary>
    Public Property ParentList() As V_InventorySystemAdjustedToZeroReportCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal value As V_InventorySystemAdjustedToZeroReportCollection)
            Me.m_ParentList = value
        End Set
    End Property
#End Region

#Region "Object Constructor"
    ''' <summary>
    ''' Runs the base LoadNew, which the field-by-field constructor below does not call.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly rather than through the setters, so no NotifyPropertyChanged is
    ''' raised and both the Old and Org snapshots stay empty until BeginEdit or AcceptChanges is
    ''' called.
    ''' </summary>
    Public Sub New(nCost_Nr as System.Nullable(Of Decimal), nQty_Nr as System.Nullable(Of Decimal), nName_TX as String, nItem_ID as System.Nullable(Of Decimal), nSub_Category_ID as System.Nullable(Of Decimal), nSub_Category as String, nCategory_ID as System.Nullable(Of Decimal), nCategory as String, nDept_ID as System.Nullable(Of Decimal), nDept as String, nWarehouse_Location_ID as System.Nullable(Of Decimal), nLocation_Name_TX as String, nWarehouse_ID as System.Nullable(Of Decimal), nWarehouse_Name_TX as String, nInventory_Adjust_DT as System.Nullable(Of DateTime), nUPC_TX as String, nStore_ID as System.Nullable(Of Decimal), nStore_Name_TX as String)
        m_Cost_Nr = nCost_Nr
        m_Qty_Nr = nQty_Nr
        m_Name_TX = nName_TX
        m_Item_ID = nItem_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Sub_Category = nSub_Category
        m_Category_ID = nCategory_ID
        m_Category = nCategory
        m_Dept_ID = nDept_ID
        m_Dept = nDept
        m_Warehouse_Location_ID = nWarehouse_Location_ID
        m_Location_Name_TX = nLocation_Name_TX
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Inventory_Adjust_DT = nInventory_Adjust_DT
        m_UPC_TX = nUPC_TX
        m_Store_ID = nStore_ID
        m_Store_Name_TX = nStore_Name_TX
    End Sub
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Copies every current value into its Org field before handing on to the base, so the Original
    ''' properties already report the accepted values when the base logic runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgCost_Nr = m_Cost_Nr
        m_OrgQty_Nr = m_Qty_Nr
        m_OrgName_TX = m_Name_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgSub_Category = m_Sub_Category
        m_OrgCategory_ID = m_Category_ID
        m_OrgCategory = m_Category
        m_OrgDept_ID = m_Dept_ID
        m_OrgDept = m_Dept
        m_OrgWarehouse_Location_ID = m_Warehouse_Location_ID
        m_OrgLocation_Name_TX = m_Location_Name_TX
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgInventory_Adjust_DT = m_Inventory_Adjust_DT
        m_OrgUPC_TX = m_UPC_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgStore_Name_TX = m_Store_Name_TX
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is open, so repeated BeginEdit calls keep the first
    ''' snapshot: BeginEdit with Qty_Nr 5, set 7, BeginEdit again, set 9, then CancelEdit restores
    ''' 5, not 7.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldCost_Nr = m_Cost_Nr
            m_OldQty_Nr = m_Qty_Nr
            m_OldName_TX = m_Name_TX
            m_OldItem_ID = m_Item_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldSub_Category = m_Sub_Category
            m_OldCategory_ID = m_Category_ID
            m_OldCategory = m_Category
            m_OldDept_ID = m_Dept_ID
            m_OldDept = m_Dept
            m_OldWarehouse_Location_ID = m_Warehouse_Location_ID
            m_OldLocation_Name_TX = m_Location_Name_TX
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldInventory_Adjust_DT = m_Inventory_Adjust_DT
            m_OldUPC_TX = m_UPC_TX
            m_OldStore_ID = m_Store_ID
            m_OldStore_Name_TX = m_Store_Name_TX
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the BeginEdit snapshot only when an edit is open; the removal of a new object from
    ''' its parent list below runs whether or not an edit was open.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Cost_Nr = m_OldCost_Nr
            m_Qty_Nr = m_OldQty_Nr
            m_Name_TX = m_OldName_TX
            m_Item_ID = m_OldItem_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Sub_Category = m_OldSub_Category
            m_Category_ID = m_OldCategory_ID
            m_Category = m_OldCategory
            m_Dept_ID = m_OldDept_ID
            m_Dept = m_OldDept
            m_Warehouse_Location_ID = m_OldWarehouse_Location_ID
            m_Location_Name_TX = m_OldLocation_Name_TX
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Inventory_Adjust_DT = m_OldInventory_Adjust_DT
            m_UPC_TX = m_OldUPC_TX
            m_Store_ID = m_OldStore_ID
            m_Store_Name_TX = m_OldStore_Name_TX
        End If
        ' Both operands are evaluated because And does not short-circuit, which is harmless here
        ' since neither has side effects; a new object with no parent list is simply left as it
        ' is.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

#Region "Properties And Methods"
    ''' <summary>
    ''' Plain accessor with no change check or notification, unlike the column properties.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns a fresh Nullable holding the same value. The setter covers three cases:
    ''' Nothing to 5 and 5 to Nothing both store and notify, 5 to 6 stores and notifies, and Nothing
    ''' to Nothing or 5 to 5 does nothing. Because Decimal equality ignores scale, assigning 5.00
    ''' over a stored 5.0 counts as equal, so no notification is raised and 5.0 stays stored.
    ''' </summary>
    Public Property Cost_Nr() As System.Nullable(Of Decimal)
        Get
            If Not m_Cost_Nr.HasValue Then
                Return New System.Nullable(Of Decimal)()
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Cost_Nr.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Cost_Nr.HasValue Then
                m_Cost_Nr = Value
                NotifyPropertyChanged("Cost_Nr")
            ElseIf m_Cost_Nr.HasValue And Not Value.HasValue Then
                m_Cost_Nr = Value
                NotifyPropertyChanged("Cost_Nr")
            ElseIf Value.HasValue AndAlso m_Cost_Nr.HasValue AndAlso Not Value.Equals(m_Cost_Nr) Then
                m_Cost_Nr = Value
                NotifyPropertyChanged("Cost_Nr")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-case change check as Cost_Nr; for example, assigning 0 over Nothing counts as a
    ''' change, while assigning 0.0 over 0 does not.
    ''' </summary>
    Public Property Qty_Nr() As System.Nullable(Of Decimal)
        Get
            If Not m_Qty_Nr.HasValue Then
                Return New System.Nullable(Of Decimal)()
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Qty_Nr.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Qty_Nr.HasValue Then
                m_Qty_Nr = Value
                NotifyPropertyChanged("Qty_Nr")
            ElseIf m_Qty_Nr.HasValue And Not Value.HasValue Then
                m_Qty_Nr = Value
                NotifyPropertyChanged("Qty_Nr")
            ElseIf Value.HasValue AndAlso m_Qty_Nr.HasValue AndAlso Not Value.Equals(m_Qty_Nr) Then
                m_Qty_Nr = Value
                NotifyPropertyChanged("Qty_Nr")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter treats Nothing and "" as the same empty state. Assigning "" over Nothing, or
    ''' Nothing over "", matches no branch, so nothing is stored and no event is raised. Non-empty
    ''' values are compared with String.Equals, which is ordinal and case-sensitive, so "abc" to
    ''' "ABC" is stored and notified.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change check as Cost_Nr; the getter never returns the stored Nullable itself,
    ''' only a new one carrying its value.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return New System.Nullable(Of Decimal)()
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Item_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable pattern; a sub-category id cleared to Nothing notifies only if a value was
    ''' stored before.
    ''' </summary>
    Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Sub_Category_ID.HasValue Then
                Return New System.Nullable(Of Decimal)()
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Sub_Category_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Sub_Category_ID.HasValue Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not Value.HasValue Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(m_Sub_Category_ID) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty-string rule as Name_TX: changing between Nothing and "" is ignored, and the field
    ''' keeps whichever of the two it held.
    ''' </summary>
    Public Property Sub_Category() As String
        Get
            Return Me.m_Sub_Category
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sub_Category) Then
                Me.m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            ElseIf Not String.IsNullOrEmpty(m_Sub_Category) And String.IsNullOrEmpty(value) Then
                Me.m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sub_Category) AndAlso Not value.Equals(m_Sub_Category) Then
                Me.m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change check as Cost_Nr.
    ''' </summary>
    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Category_ID.HasValue Then
                Return New System.Nullable(Of Decimal)()
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Category_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not Value.HasValue Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf Value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not Value.Equals(m_Category_ID) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX; comparison is case-sensitive, so a change in letter case alone
    ''' is stored and notified.
    ''' </summary>
    Public Property Category() As String
        Get
            Return Me.m_Category
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category) Then
                Me.m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(value) Then
                Me.m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category) AndAlso Not value.Equals(m_Category) Then
                Me.m_Category = value
                NotifyPropertyChanged("Category")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change check as Cost_Nr.
    ''' </summary>
    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Dept_ID.HasValue Then
                Return New System.Nullable(Of Decimal)()
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Dept_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not Value.HasValue Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Equals(m_Dept_ID) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Dept() As String
        Get
            Return Me.m_Dept
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept) Then
                Me.m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value) Then
                Me.m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not value.Equals(m_Dept) Then
                Me.m_Dept = value
                NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change check as Cost_Nr.
    ''' </summary>
    Public Property Warehouse_Location_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Warehouse_Location_ID.HasValue Then
                Return New System.Nullable(Of Decimal)()
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Warehouse_Location_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Warehouse_Location_ID.HasValue Then
                m_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf m_Warehouse_Location_ID.HasValue And Not Value.HasValue Then
                m_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf Value.HasValue AndAlso m_Warehouse_Location_ID.HasValue AndAlso Not Value.Equals(m_Warehouse_Location_ID) Then
                m_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Warehouse_Location_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Location_Name_TX() As String
        Get
            Return Me.m_Location_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Location_Name_TX) Then
                Me.m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso Not value.Equals(m_Location_Name_TX) Then
                Me.m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change check as Cost_Nr.
    ''' </summary>
    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Warehouse_ID.HasValue Then
                Return New System.Nullable(Of Decimal)()
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Warehouse_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Warehouse_ID.HasValue Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID.HasValue And Not Value.HasValue Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Warehouse_Name_TX() As String
        Get
            Return Me.m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                Me.m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not value.Equals(m_Warehouse_Name_TX) Then
                Me.m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-case check on a nullable DateTime. DateTime equality compares ticks only and
    ''' ignores Kind, so assigning the same ticks with a different Kind is treated as no change and
    ''' the old Kind is kept.
    ''' </summary>
    Public Property Inventory_Adjust_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Inventory_Adjust_DT.HasValue Then
                Return New System.Nullable(Of DateTime)()
            Else
                Return New System.Nullable(Of DateTime)(CType(m_Inventory_Adjust_DT.Value, DateTime))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If Value.HasValue And Not m_Inventory_Adjust_DT.HasValue Then
                m_Inventory_Adjust_DT = Value
                NotifyPropertyChanged("Inventory_Adjust_DT")
            ElseIf m_Inventory_Adjust_DT.HasValue And Not Value.HasValue Then
                m_Inventory_Adjust_DT = Value
                NotifyPropertyChanged("Inventory_Adjust_DT")
            ElseIf Value.HasValue AndAlso m_Inventory_Adjust_DT.HasValue AndAlso Not Value.Equals(m_Inventory_Adjust_DT) Then
                m_Inventory_Adjust_DT = Value
                NotifyPropertyChanged("Inventory_Adjust_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX; the value is stored as given, with no trimming or format check.
    ''' </summary>
    Public Property UPC_TX() As String
        Get
            Return Me.m_UPC_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then
                Me.m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(value) Then
                Me.m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not value.Equals(m_UPC_TX) Then
                Me.m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change check as Cost_Nr.
    ''' </summary>
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return New System.Nullable(Of Decimal)()
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Store_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX.
    ''' </summary>
    Public Property Store_Name_TX() As String
        Get
            Return Me.m_Store_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Store_Name_TX) Then
                Me.m_Store_Name_TX = value
                NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Store_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Store_Name_TX = value
                NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Store_Name_TX) AndAlso Not value.Equals(m_Store_Name_TX) Then
                Me.m_Store_Name_TX = value
                NotifyPropertyChanged("Store_Name_TX")
            End If
        End Set
    End Property


#End Region

#End Region

#Region "Data Object Methods"
    ''' <summary>
    ''' The Original properties return the Org snapshot rather than the current value; for an object
    ''' built with the field-by-field constructor they stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public ReadOnly Property OriginalCost_Nr() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCost_Nr
        End Get
    End Property

    ''' <summary>
    ''' Returns the accepted quantity, which can differ from Qty_Nr while edits are pending.
    ''' </summary>
    Public ReadOnly Property OriginalQty_Nr() As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty_Nr
        End Get
    End Property

    ''' <summary>
    ''' Returns the accepted name as stored, including the difference between Nothing and "".
    ''' </summary>
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category() As String
        Get
            Return m_OrgSub_Category
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory() As String
        Get
            Return m_OrgCategory
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDept() As String
        Get
            Return m_OrgDept
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Location_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_Location_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get
            Return m_OrgLocation_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Returns the accepted adjustment date, set only by AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalInventory_Adjust_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgInventory_Adjust_DT
        End Get
    End Property

    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStore_Name_TX() As String
        Get
            Return m_OrgStore_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Always returns Nothing, so this type offers no single key value through PkId.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Shorthand overload that always accepts the loaded values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_InventorySystemAdjustedToZeroReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The values go through the property setters rather than the fields, so the change checks
    ''' apply. An empty dto string does not replace a stored Nothing, and a dto value equal to the
    ''' current one raises no event. With Accept False the Org snapshot keeps its earlier values, so
    ''' the Original properties show the state from before the load. A dto of Nothing throws at the
    ''' first member access, after StartDataLoad but before EndDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_InventorySystemAdjustedToZeroReport, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Cost_Nr = dto.Cost_Nr
        Qty_Nr = dto.Qty_Nr
        Name_TX = dto.Name_TX
        Item_ID = dto.Item_ID
        Sub_Category_ID = dto.Sub_Category_ID
        Sub_Category = dto.Sub_Category
        Category_ID = dto.Category_ID
        Category = dto.Category
        Dept_ID = dto.Dept_ID
        Dept = dto.Dept
        Warehouse_Location_ID = dto.Warehouse_Location_ID
        Location_Name_TX = dto.Location_Name_TX
        Warehouse_ID = dto.Warehouse_ID
        Warehouse_Name_TX = dto.Warehouse_Name_TX
        Inventory_Adjust_DT = dto.Inventory_Adjust_DT
        UPC_TX = dto.UPC_TX
        Store_ID = dto.Store_ID
        Store_Name_TX = dto.Store_Name_TX
        ' EndDataLoad runs before AcceptChanges, so the snapshot is taken only once every column
        ' has been assigned.
        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If
        ' Child dtos are loaded last, after the optional AcceptChanges, so that call's snapshot
        ' covers only this object's own columns.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call, reading each column through its getter, so callers can hold
    ''' the result while this object keeps changing.
    ''' </summary>
    Public Function GetDto() As dtoV_InventorySystemAdjustedToZeroReport
        m_Dto = New dtoV_InventorySystemAdjustedToZeroReport
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' The state flags are exclusive: an inserted object that also has changes gets only
        ' IsInserted, and HasChanges is set only for objects that were not inserted.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Cost_Nr = Cost_Nr
        m_Dto.Qty_Nr = Qty_Nr
        m_Dto.Name_TX = Name_TX
        m_Dto.Item_ID = Item_ID
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Sub_Category = Sub_Category
        m_Dto.Category_ID = Category_ID
        m_Dto.Category = Category
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Dept = Dept
        m_Dto.Warehouse_Location_ID = Warehouse_Location_ID
        m_Dto.Location_Name_TX = Location_Name_TX
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
        m_Dto.Inventory_Adjust_DT = Inventory_Adjust_DT
        m_Dto.UPC_TX = UPC_TX
        m_Dto.Store_ID = Store_ID
        m_Dto.Store_Name_TX = Store_Name_TX
        ' Runs after m_Dto is fully populated, so the child dtos are attached to the instance that
        ' is then returned.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy gets a new DtoGUID, so it never shares an identity with this object. Only the
    ''' column values pass through the setters. IsDeleted, the parent list, the stored dto and the
    ''' Old and Org snapshots are not copied, so the clone's Original properties do not reflect this
    ''' object's accepted state.
    ''' </summary>
    Public Function GetClone() As V_InventorySystemAdjustedToZeroReport
        Return New V_InventorySystemAdjustedToZeroReport With {
            .DtoGUID = Guid.NewGuid(),
            .Cost_Nr = Cost_Nr,
            .Qty_Nr = Qty_Nr,
            .Name_TX = Name_TX,
            .Item_ID = Item_ID,
            .Sub_Category_ID = Sub_Category_ID,
            .Sub_Category = Sub_Category,
            .Category_ID = Category_ID,
            .Category = Category,
            .Dept_ID = Dept_ID,
            .Dept = Dept,
            .Warehouse_Location_ID = Warehouse_Location_ID,
            .Location_Name_TX = Location_Name_TX,
            .Warehouse_ID = Warehouse_ID,
            .Warehouse_Name_TX = Warehouse_Name_TX,
            .Inventory_Adjust_DT = Inventory_Adjust_DT,
            .UPC_TX = UPC_TX,
            .Store_ID = Store_ID,
            .Store_Name_TX = Store_Name_TX
        }
    End Function
#End Region

End Class
