''' <summary>
''' Holds one row of per-warehouse stock and cost figures for an item as a plain property bag. Each
''' property reads and writes only its own private backing field, so nothing is computed, validated
''' or kept in step between them. Numeric and date values are nullable, so an unset value reads as
''' Nothing rather than zero. The closing GUID and three Boolean flags are also only stored: callers
''' set them, and the class never changes them itself. The Serializable attribute lets field-based
''' serializers copy the private fields, so renaming or retyping an m_ field changes what those
''' serializers write and expect.
''' </summary>
<Serializable()>
Public Class dtoPurchaseToolWarehouseDtl

    ''' <summary>
    ''' Nothing until a caller assigns it. Reading .Value while it is Nothing throws
    ''' InvalidOperationException, so callers test HasValue or use If(Warehouse_ID, 0D) first.
    ''' </summary>
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Warehouse_ID = value
        End Set
    End Property

    Private m_Warehouse_Name_TX As String
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(value As String)
            m_Warehouse_Name_TX = value
        End Set
    End Property

    Private m_Item_ID As System.Nullable(Of Decimal)
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Private m_Inventory As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Stored apart from Current_Min_Qty and Current_Max_Qty. In VB, Inventory &lt; Current_Min_Qty
    ''' yields Nothing when either side is Nothing, and an If treats that as False, so a missing
    ''' count never tests as below the minimum.
    ''' </summary>
    Public Property Inventory() As System.Nullable(Of Decimal)
        Get
            Return m_Inventory
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Inventory = value
        End Set
    End Property

    Private m_Order_Qty As System.Nullable(Of Decimal)
    Public Property Order_Qty() As System.Nullable(Of Decimal)
        Get
            Return m_Order_Qty
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Order_Qty = value
        End Set
    End Property

    Private m_AvgCost As System.Nullable(Of Decimal)
    Public Property AvgCost() As System.Nullable(Of Decimal)
        Get
            Return m_AvgCost
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_AvgCost = value
        End Set
    End Property

    Private m_Current_Min_Qty As System.Nullable(Of Decimal)
    ''' <summary>
    ''' No check ties this to Current_Max_Qty: a minimum of 10 with a maximum of 5 is accepted
    ''' exactly as set.
    ''' </summary>
    Public Property Current_Min_Qty() As System.Nullable(Of Decimal)
        Get
            Return m_Current_Min_Qty
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Current_Min_Qty = value
        End Set
    End Property

    Private m_Current_Max_Qty As System.Nullable(Of Decimal)
    Public Property Current_Max_Qty() As System.Nullable(Of Decimal)
        Get
            Return m_Current_Max_Qty
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Current_Max_Qty = value
        End Set
    End Property

    Private m_Last_Cost As System.Nullable(Of Decimal)
    Public Property Last_Cost() As System.Nullable(Of Decimal)
        Get
            Return m_Last_Cost
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Last_Cost = value
        End Set
    End Property

    Private m_Last_Receive_Dt As System.Nullable(Of System.DateTime)
    Public Property Last_Receive_Dt() As System.Nullable(Of System.DateTime)
        Get
            Return m_Last_Receive_Dt
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_Last_Receive_Dt = value
        End Set
    End Property

    Private m_MTD_Sold As System.Nullable(Of Decimal)
    Public Property MTD_Sold() As System.Nullable(Of Decimal)
        Get
            Return m_MTD_Sold
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_MTD_Sold = value
        End Set
    End Property

    Private m_Cat_Cost_NR As System.Nullable(Of Decimal)
    Public Property Cat_Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Cat_Cost_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Cat_Cost_NR = value
        End Set
    End Property

    Private m_Amnt_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Not derived from the quantity and cost properties. With Order_Qty 4 and Last_Cost 2.50, this
    ''' keeps whatever the caller wrote, not 10. Also, VB's lifted arithmetic makes Order_Qty *
    ''' Last_Cost Nothing if either operand is Nothing.
    ''' </summary>
    Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Amnt_NR = value
        End Set
    End Property

    Private m_Part_ID As System.Nullable(Of Decimal)
    Public Property Part_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Part_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Part_ID = value
        End Set
    End Property

    Private m_VendorPartNo As String
    ''' <summary>
    ''' Free text with no format or length check, kept separately from Part_ID and Item_ID.
    ''' </summary>
    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(value As String)
            m_VendorPartNo = value
        End Set
    End Property

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The class never generates this value; it keeps Guid's default until a caller assigns one.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    ''' <summary>
    ''' No setter in this class raises this flag, so changing Inventory or any other property leaves
    ''' it False unless the caller also sets it.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' Independent of IsInserted and HasChanges: all three can be True at once, because no setter
    ''' reads another flag.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

End Class
