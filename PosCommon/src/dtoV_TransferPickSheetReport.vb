' Holds one record of transfer, item, location, warehouse, pricing, quantity and date values as a
' serializable set of plain properties. Each public property reads and writes one private field.
' There is no validation, conversion or cross-field check, and no property reads another, so
' properties can be set in any order. Numbers are Nullable(Of Decimal) and dates are Nullable(Of
' DateTime), so a missing value is Nothing rather than zero. The four bookkeeping members DtoGUID,
' IsInserted, HasChanges and IsDeleted are never changed by any data setter, so callers own and
' update that state themselves.
Option Strict Off
Option Explicit On

Imports System

''' <summary>
''' Formatter-based serialization writes every private field by name, including the four bookkeeping
''' fields. Renaming or retyping a field therefore breaks reading data written with the old shape.
''' Every field type used (String, Guid, Boolean, and Nullable Decimal and DateTime) is itself
''' serializable.
''' </summary>
<Serializable>  _
Public Class dtoV_TransferPickSheetReport
    ''' <summary>
    ''' Each field below backs exactly one property with the same name minus the m_ prefix. No
    ''' constructor or initializer sets them, so a new instance has every Nullable field without a
    ''' value and every String field as Nothing.
    ''' </summary>
    Private m_Transfer_Dtl_ID As Nullable(Of Decimal)
    Private m_Transfer_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing ties this quantity to Qty_Available_Nr, order_qty_nr or Ordered_NR. A negative
    ''' value, or one larger than what is available, is stored exactly as given.
    ''' </summary>
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_Source_Location_ID As Nullable(Of Decimal)
    Private m_Destination_Location_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The creation and modification stamps are plain values that no setter fills from the clock.
    ''' They stay without a value until a caller assigns them.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    Private m_ItemNum As String
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Location and warehouse names sit beside their numeric IDs with no link between them.
    ''' Changing Source_Location_ID leaves SourceLocation as it was, so a caller that updates one
    ''' must update the other.
    ''' </summary>
    Private m_SourceLocation As String
    Private m_DestinationLocation As String
    Private m_Source_Warehouse_ID As Nullable(Of Decimal)
    Private m_Destination_Warehouse_ID As Nullable(Of Decimal)
    Private m_Source_Location_Order_NR As Nullable(Of Decimal)
    Private m_Qty_Available_Nr As Nullable(Of Decimal)
    Private m_Dest_Current_Qty_Available_Nr As Nullable(Of Decimal)
    Private m_Category_Name_TX As String
    Private m_Dept_Name_TX As String
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_SubCategory_Name_Tx As String
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Sell_Price_Nr As Nullable(Of Decimal)
    Private m_Exp_DT As Nullable(Of DateTime)
    Private m_Discount_DT As Nullable(Of DateTime)
    Private m_Last_Sellable_DT As Nullable(Of DateTime)
    Private m_Source_Warehouse As String
    Private m_Dest_Warehouse As String
    Private m_Cost_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' VB names are case-insensitive, so no member spelled Order_Qty_NR can be added beside this
    ''' one and the existing property.
    ''' </summary>
    Private m_order_qty_nr As Nullable(Of Decimal)
    Private m_Special_Price_NR As Nullable(Of Decimal)
    Private m_Wholesale_YN As String
    Private m_Ordered_NR As Nullable(Of Decimal)
    Private m_Finished_YN As String
    Private m_Last_Received_DT As Nullable(Of DateTime)
    Private m_Current_Min_Order_Qty_NR As Nullable(Of Decimal)
    Private m_Order_Multiple_NR As Nullable(Of Decimal)
    Private m_Skid_NR As Nullable(Of Decimal)
    Private m_Transfer_Name_TX As String
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' No data setter touches these four fields. A caller that changes Qty_NR, for example, still
    ''' reads HasChanges as False unless it sets the flag itself.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' No code here creates a Guid, so every instance holds the same default value until a caller
    ''' assigns one. Anything that tells instances apart by DtoGUID must set it first.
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
    ''' The three flags are independent Booleans with no rule between them. An object can be
    ''' IsInserted and IsDeleted at once, and callers decide what such a mix means.
    ''' </summary>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    ''' <summary>
    ''' Getters return the Nullable exactly as stored. Check HasValue before reading .Value, because
    ''' .Value on an empty Transfer_Dtl_ID throws InvalidOperationException.
    ''' </summary>
    Public Property Transfer_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Transfer_Dtl_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Transfer_Dtl_ID = value
        End Set
    End Property
    ''' <summary>
    ''' In VB, = between Nullable values yields Nothing when either side is empty, and If treats
    ''' that as False. A match on Transfer_ID therefore skips records whose ID was never set, even
    ''' when both sides are empty.
    ''' </summary>
    Public Property Transfer_ID() As Nullable(Of Decimal)
        Get
            Return m_Transfer_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Transfer_ID = value
        End Set
    End Property
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property
    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Qty_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Qty_NR = value
        End Set
    End Property
    Public Property Source_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_Source_Location_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Source_Location_ID = value
        End Set
    End Property
    Public Property Destination_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_Destination_Location_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Destination_Location_ID = value
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property
    ''' <summary>
    ''' Any DateTime is accepted, including one earlier than Creat_DT; no order between the two
    ''' stamps is checked.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as free text with no check limiting it to particular values. It is also separate from
    ''' IsDeleted, so setting one leaves the other unchanged.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            m_Style_TX = value
        End Set
    End Property
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            m_Size_TX = value
        End Set
    End Property
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Mfg_ID = value
        End Set
    End Property
    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            Return m_Color_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Color_ID = value
        End Set
    End Property
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(value As String)
            m_Color_Name_TX = value
        End Set
    End Property
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(value As String)
            m_ItemNum = value
        End Set
    End Property
    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(value As Nullable(Of Decimal))
            m_Ref_Unit_CD = value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property
    Public Property SourceLocation() As String
        Get
            Return m_SourceLocation
        End Get
        Set(value As String)
            m_SourceLocation = value
        End Set
    End Property
    Public Property DestinationLocation() As String
        Get
            Return m_DestinationLocation
        End Get
        Set(value As String)
            m_DestinationLocation = value
        End Set
    End Property
    Public Property Source_Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Source_Warehouse_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Source_Warehouse_ID = value
        End Set
    End Property
    Public Property Destination_Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Destination_Warehouse_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Destination_Warehouse_ID = value
        End Set
    End Property
    ''' <summary>
    ''' The value is only stored; this class neither sorts nor compares records by it.
    ''' </summary>
    Public Property Source_Location_Order_NR() As Nullable(Of Decimal)
        Get
            Return m_Source_Location_Order_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Source_Location_Order_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Arithmetic on these Nullable quantities yields Nothing when either operand is empty.
    ''' Qty_Available_Nr 10 minus Qty_NR 4 gives 6, but 10 minus an empty Qty_NR gives Nothing, not
    ''' 10.
    ''' </summary>
    Public Property Qty_Available_Nr() As Nullable(Of Decimal)
        Get
            Return m_Qty_Available_Nr
        End Get
        Set(value As Nullable(Of Decimal))
            m_Qty_Available_Nr = value
        End Set
    End Property
    Public Property Dest_Current_Qty_Available_Nr() As Nullable(Of Decimal)
        Get
            Return m_Dest_Current_Qty_Available_Nr
        End Get
        Set(value As Nullable(Of Decimal))
            m_Dest_Current_Qty_Available_Nr = value
        End Set
    End Property
    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(value As String)
            m_Category_Name_TX = value
        End Set
    End Property
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(value As String)
            m_Dept_Name_TX = value
        End Set
    End Property
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property
    Public Property SubCategory_Name_Tx() As String
        Get
            Return m_SubCategory_Name_Tx
        End Get
        Set(value As String)
            m_SubCategory_Name_Tx = value
        End Set
    End Property
    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Sub_Category_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Prices and cost are Decimal, so an amount such as 19.99 keeps its exact cents.
    ''' Sell_Price_Nr, Special_Price_NR and Cost_NR are stored independently, with no check that one
    ''' stays below another.
    ''' </summary>
    Public Property Sell_Price_Nr() As Nullable(Of Decimal)
        Get
            Return m_Sell_Price_Nr
        End Get
        Set(value As Nullable(Of Decimal))
            m_Sell_Price_Nr = value
        End Set
    End Property
    ''' <summary>
    ''' Exp_DT, Discount_DT and Last_Sellable_DT are independent; no order among the three dates is
    ''' enforced.
    ''' </summary>
    Public Property Exp_DT() As Nullable(Of DateTime)
        Get
            Return m_Exp_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Exp_DT = value
        End Set
    End Property
    Public Property Discount_DT() As Nullable(Of DateTime)
        Get
            Return m_Discount_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Discount_DT = value
        End Set
    End Property
    Public Property Last_Sellable_DT() As Nullable(Of DateTime)
        Get
            Return m_Last_Sellable_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Last_Sellable_DT = value
        End Set
    End Property
    Public Property Source_Warehouse() As String
        Get
            Return m_Source_Warehouse
        End Get
        Set(value As String)
            m_Source_Warehouse = value
        End Set
    End Property
    Public Property Dest_Warehouse() As String
        Get
            Return m_Dest_Warehouse
        End Get
        Set(value As String)
            m_Dest_Warehouse = value
        End Set
    End Property
    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Cost_NR = value
        End Set
    End Property
    Public Property order_qty_nr() As Nullable(Of Decimal)
        Get
            Return m_order_qty_nr
        End Get
        Set(value As Nullable(Of Decimal))
            m_order_qty_nr = value
        End Set
    End Property
    Public Property Special_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Special_Price_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Special_Price_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Free text like Activ_YN, with no restriction on its content.
    ''' </summary>
    Public Property Wholesale_YN() As String
        Get
            Return m_Wholesale_YN
        End Get
        Set(value As String)
            m_Wholesale_YN = value
        End Set
    End Property
    Public Property Ordered_NR() As Nullable(Of Decimal)
        Get
            Return m_Ordered_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Ordered_NR = value
        End Set
    End Property
    Public Property Finished_YN() As String
        Get
            Return m_Finished_YN
        End Get
        Set(value As String)
            m_Finished_YN = value
        End Set
    End Property
    Public Property Last_Received_DT() As Nullable(Of DateTime)
        Get
            Return m_Last_Received_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Last_Received_DT = value
        End Set
    End Property
    Public Property Current_Min_Order_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Current_Min_Order_Qty_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Current_Min_Order_Qty_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as given; nothing rounds order_qty_nr to this multiple or raises it to
    ''' Current_Min_Order_Qty_NR. A caller that divides by it must handle zero, because Decimal
    ''' division by zero throws DivideByZeroException.
    ''' </summary>
    Public Property Order_Multiple_NR() As Nullable(Of Decimal)
        Get
            Return m_Order_Multiple_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Order_Multiple_NR = value
        End Set
    End Property
    Public Property Skid_NR() As Nullable(Of Decimal)
        Get
            Return m_Skid_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Skid_NR = value
        End Set
    End Property
    Public Property Transfer_Name_TX() As String
        Get
            Return m_Transfer_Name_TX
        End Get
        Set(value As String)
            m_Transfer_Name_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Held separately from Mod_DT, and no code here keeps the two in step. Setting Mod_DT leaves
    ''' OriginalMod_DT unchanged, and the reverse also holds.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
