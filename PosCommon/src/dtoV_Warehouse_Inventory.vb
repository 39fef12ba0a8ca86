''' <summary>
''' Holds one flattened row of warehouse stock data for an item. The row covers the warehouse and
''' its location down to row, level and bin, the item's quantities, dates and costs, and text such
''' as unit, manufacturer, category, department and size. Every property is a plain get/set over its
''' own private field, so no member computes, validates or keeps another in step. The bookkeeping
''' members DtoGUID, IsInserted, HasChanges and IsDeleted change only when a caller sets them. The
''' Serializable attribute lets the runtime serializer copy every private field, so renaming or
''' removing a field changes what a serialized copy holds.
''' </summary>
<Serializable()> _
Public Class dtoV_Warehouse_Inventory

#Region "Variables Declaration"

    ''' <summary>
    ''' Numeric keys are Nullable(Of Decimal), so Nothing means no value rather than zero. Reading
    ''' .Value while HasValue is False throws InvalidOperationException, so callers check HasValue
    ''' first.
    ''' </summary>
    Private m_Warehouse_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' String fields stay Nothing until a caller assigns them; no default text is supplied.
    ''' </summary>
    Private m_Warehouse_Name_TX As String
    Private m_Warehouse_Location_ID As Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    Private m_Loc_Row_ID As Nullable(Of Decimal)
    Private m_Loc_Level_ID As Nullable(Of Decimal)
    Private m_Loc_Bin_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Inventory, Invoice_Qty and Order_Qty are stored side by side and none is derived from
    ''' another. VB lifted arithmetic carries Nothing through, so with Inventory 10 and Invoice_Qty
    ''' Nothing, Inventory - Invoice_Qty is Nothing, not 10.
    ''' </summary>
    Private m_Inventory As Nullable(Of Decimal)
    Private m_Invoice_Qty As Nullable(Of Decimal)
    Private m_Order_Qty As Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing in these dates is distinct from Date.MinValue, which a non-nullable Date would hold
    ''' by default.
    ''' </summary>
    Private m_Ship_DT As Nullable(Of Date)
    Private m_Product_Exp_DT As Nullable(Of Date)
    ''' <summary>
    ''' AvgCost and Last_Cost are independent; setting one never touches the other.
    ''' </summary>
    Private m_AvgCost As Nullable(Of Decimal)
    Private m_Last_Cost As Nullable(Of Decimal)
    Private m_Unit_TX As String
    Private m_Name_TX As String
    Private m_Mfg_Name_Tx As String
    Private m_Category_Name_Tx As String
    Private m_Dept_Name_Tx As String
    Private m_Size_Tx As String
    ''' <summary>
    ''' Case_Qty_Nr is held apart from the quantity fields above, and no member multiplies or
    ''' divides by it.
    ''' </summary>
    Private m_Case_Qty_Nr As Nullable(Of Decimal)
    ''' <summary>
    ''' ItemNum is text and is kept separately from the numeric Item_ID; nothing here ties the two
    ''' together.
    ''' </summary>
    Private m_ItemNum As String
    ''' <summary>
    ''' No constructor fills this, so it holds whatever a caller last assigned. Code that tells rows
    ''' apart by it must set it first.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The three flags start False and are independent, so nothing stops IsInserted and IsDeleted
    ''' from both being True.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
#End Region

#Region "Properties"


    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' No other setter raises this flag. A caller that edits a field must set HasChanges itself if
    ''' later code is to notice the edit.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property

    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Warehouse_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Warehouse_ID = value
        End Set
    End Property

    Public Property Warehouse_Name_TX() As String
        Get
            Return Me.m_Warehouse_Name_TX
        End Get
        Set(value As String)
            Me.m_Warehouse_Name_TX = value
        End Set
    End Property

    Public Property Warehouse_Location_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Warehouse_Location_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Warehouse_Location_ID = value
        End Set
    End Property

    Public Property Location_Name_TX() As String
        Get
            Return Me.m_Location_Name_TX
        End Get
        Set(value As String)
            Me.m_Location_Name_TX = value
        End Set
    End Property

    Public Property Loc_Row_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Loc_Row_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Loc_Row_ID = value
        End Set
    End Property

    Public Property Loc_Level_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Loc_Level_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Loc_Level_ID = value
        End Set
    End Property

    Public Property Loc_Bin_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Loc_Bin_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Loc_Bin_ID = value
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Item_ID = value
        End Set
    End Property

    Public Property Inventory() As Nullable(Of Decimal)
        Get
            Return Me.m_Inventory
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Inventory = value
        End Set
    End Property

    Public Property Invoice_Qty() As Nullable(Of Decimal)
        Get
            Return Me.m_Invoice_Qty
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Invoice_Qty = value
        End Set
    End Property

    Public Property Order_Qty() As Nullable(Of Decimal)
        Get
            Return Me.m_Order_Qty
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Order_Qty = value
        End Set
    End Property

    Public Property Ship_DT() As Nullable(Of Date)
        Get
            Return Me.m_Ship_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_Ship_DT = value
        End Set
    End Property

    Public Property Product_Exp_DT() As Nullable(Of Date)
        Get
            Return Me.m_Product_Exp_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_Product_Exp_DT = value
        End Set
    End Property

    Public Property AvgCost() As Nullable(Of Decimal)
        Get
            Return Me.m_AvgCost
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_AvgCost = value
        End Set
    End Property

    Public Property Last_Cost() As Nullable(Of Decimal)
        Get
            Return Me.m_Last_Cost
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Last_Cost = value
        End Set
    End Property

    Public Property Unit_TX() As String
        Get
            Return Me.m_Unit_TX
        End Get
        Set(value As String)
            Me.m_Unit_TX = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(value As String)
            Me.m_Name_TX = value
        End Set
    End Property

    Public Property Mfg_Name_Tx() As String
        Get
            Return Me.m_Mfg_Name_Tx
        End Get
        Set(value As String)
            Me.m_Mfg_Name_Tx = value
        End Set
    End Property

    Public Property Category_Name_Tx() As String
        Get
            Return Me.m_Category_Name_Tx
        End Get
        Set(value As String)
            Me.m_Category_Name_Tx = value
        End Set
    End Property

    Public Property Dept_Name_Tx() As String
        Get
            Return Me.m_Dept_Name_Tx
        End Get
        Set(value As String)
            Me.m_Dept_Name_Tx = value
        End Set
    End Property

    Public Property Size_Tx() As String
        Get
            Return Me.m_Size_Tx
        End Get
        Set(value As String)
            Me.m_Size_Tx = value
        End Set
    End Property

    Public Property Case_Qty_Nr() As Nullable(Of Decimal)
        Get
            Return Me.m_Case_Qty_Nr
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Case_Qty_Nr = value
        End Set
    End Property
    ''' <summary>
    ''' Stored exactly as given, with no trimming or format check.
    ''' </summary>
    Public Property ItemNum() As String
        Get
            Return Me.m_ItemNum
        End Get
        Set(value As String)
            Me.m_ItemNum = value
        End Set
    End Property
#End Region

End Class
