' Holds one row's values as plain properties: its own IDs, a PO_Dtl_ID, a quantity, cost and
' Location_ID with audit stamps, and then a larger set of descriptive values about the item,
' vendor, warehouse, dates and status. Every property reads and writes only its own private field,
' so no property depends on another and nothing is computed, converted or checked. For instance,
' Received_Qty and PO_Qty sit side by side, but no remaining quantity is derived from them. The
' bookkeeping properties (DtoGUID, IsInserted, HasChanges, IsDeleted) and OriginalMod_DT change
' only when a caller assigns them.
Imports GalriVik
''' <summary>
''' Marked Serializable, so serializers that honor the attribute write out all the private fields
''' below, OriginalMod_DT and the bookkeeping flags included; a field that must not be carried needs
''' NonSerialized.
''' </summary>
<Serializable()> Public Class dtoInventoryReceiveDtl
    Private m_Inventory_Receive_Dtl_ID As Nullable(Of Decimal)
    Private m_PO_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Qty_NR here and Received_Qty further down are separate fields; setting one does not change
    ''' the other, so code that reads both must decide which one it uses.
    ''' </summary>
    Private m_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Cost_NR has no scale or sign rule: a cost of 2.125 keeps all three decimals, and Nothing
    ''' means no cost was assigned, not a cost of zero.
    ''' </summary>
    Private m_Cost_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Location_ID is held apart from Warehouse_ID below; nothing checks that the two agree.
    ''' </summary>
    Private m_Location_ID As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

#Region " Public Properties "

    ''' <summary>
    ''' Separate from m_Mod_DT; nothing in the class copies Mod_DT into it, so it keeps whatever
    ''' value the caller last assigned.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
#Region " Dto Base Properties "
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' DtoGUID is neither created nor checked here; each instance keeps only what a caller assigns.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' No setter in this class raises HasChanges, so editing Qty_NR, Cost_NR or any descriptive
    ''' field leaves it as it was.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Unique Secondary Key
    ''' </summary>
    Public Property Inventory_Receive_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Receive_Dtl_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Inventory_Receive_Dtl_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' PO_Dtl_ID is stored as given; nothing looks up or validates the detail it names.
    ''' </summary>
    Public Property PO_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_PO_Dtl_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_PO_Dtl_ID = Value
        End Set
    End Property

    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Qty_NR = Value
        End Set
    End Property

    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Cost_NR = Value
        End Set
    End Property

    Public Property Location_ID() As Nullable(Of Decimal)
        Get
            Return m_Location_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Location_ID = Value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Creat_DT = Value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Mod_DT = Value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The fields from here on sit outside the property regions and hold item, vendor and warehouse
    ''' details beside the row's own IDs; nothing keeps them consistent with Item_ID or PO_Dtl_ID.
    ''' </summary>
    Private m_Inventory_Receive_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    Private m_ItemNum As String
    ''' <summary>
    ''' Ref_Unit_CD is a nullable decimal, while Ref_Item_CD and Ref_Receive_Sts_CD are strings, so
    ''' code that handles the code fields together must convert each one by its own type.
    ''' </summary>
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Received_Qty and PO_Qty have no enforced relation: a Received_Qty of 12 against a PO_Qty of
    ''' 10 is stored as is, and either may be Nothing while the other holds a value.
    ''' </summary>
    Private m_Received_Qty As Nullable(Of Decimal)
    Private m_PO_Qty As Nullable(Of Decimal)
    Private m_VendorPartNo As String
    Private m_Warehouse_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Case_Qty_NR, Order_Multiple_NR and Skid_NR are stored with no check against Qty_NR; a Qty_NR
    ''' of 7 with a Case_Qty_NR of 6, for example, is accepted.
    ''' </summary>
    Private m_Case_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Product_Exp_DT, Discount_DT and Last_Sellable_DT are separate nullable dates with no
    ''' ordering check between them.
    ''' </summary>
    Private m_Product_Exp_DT As Nullable(Of Date)
    Private m_Discount_DT As Nullable(Of Date)
    Private m_Last_Sellable_DT As Nullable(Of Date)
    Private m_Serial_TX As String
    Private m_Ref_Item_CD As String
    ''' <summary>
    ''' Discontinued_YN is free text like Activ_YN; no value is checked or normalized on set.
    ''' </summary>
    Private m_Discontinued_YN As String
    Private m_Order_Multiple_NR As Nullable(Of Decimal)
    Private m_Skid_NR As Nullable(Of Decimal)
    Private m_Warehouse_Item_Detail_ID As Nullable(Of Decimal)
    Private m_Ref_Receive_Sts_CD As String
    Public Property Inventory_Receive_ID() As Nullable(Of Decimal)
       Get
            Return m_Inventory_Receive_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Inventory_Receive_ID = Value
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
       Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Item_ID = Value
        End Set
    End Property

    Public Property Style_TX() As String
       Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            m_Style_TX = Value
        End Set
    End Property

    Public Property Size_TX() As String
       Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            m_Size_TX = Value
        End Set
    End Property

    Public Property Mfg_ID() As Nullable(Of Decimal)
       Get
            Return m_Mfg_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Mfg_ID = Value
        End Set
    End Property

    Public Property Color_ID() As Nullable(Of Decimal)
       Get
            Return m_Color_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Color_ID = Value
        End Set
    End Property

    Public Property Vendor_Name_TX() As String
       Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Vendor_Name_TX = Value
        End Set
    End Property

    Public Property Color_Name_TX() As String
       Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Color_Name_TX = Value
        End Set
    End Property

    Public Property ItemNum() As String
       Get
            Return m_ItemNum
        End Get
        Set(ByVal Value As String)
            m_ItemNum = Value
        End Set
    End Property

    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
       Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Ref_Unit_CD = Value
        End Set
    End Property

    Public Property Name_TX() As String
       Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property

    Public Property Received_Qty() As Nullable(Of Decimal)
       Get
            Return m_Received_Qty
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Received_Qty = Value
        End Set
    End Property

    Public Property PO_Qty() As Nullable(Of Decimal)
       Get
            Return m_PO_Qty
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_PO_Qty = Value
        End Set
    End Property

    Public Property VendorPartNo() As String
       Get
            Return m_VendorPartNo
        End Get
        Set(ByVal Value As String)
            m_VendorPartNo = Value
        End Set
    End Property

    Public Property Warehouse_ID() As Nullable(Of Decimal)
       Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Warehouse_ID = Value
        End Set
    End Property

    Public Property Case_Qty_NR() As Nullable(Of Decimal)
       Get
            Return m_Case_Qty_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Case_Qty_NR = Value
        End Set
    End Property

    Public Property Product_Exp_DT() As Nullable(Of Date)
       Get
            Return m_Product_Exp_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Product_Exp_DT = Value
        End Set
    End Property

    Public Property Discount_DT() As Nullable(Of Date)
       Get
            Return m_Discount_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Discount_DT = Value
        End Set
    End Property

    Public Property Last_Sellable_DT() As Nullable(Of Date)
       Get
            Return m_Last_Sellable_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Last_Sellable_DT = Value
        End Set
    End Property

    Public Property Serial_TX() As String
       Get
            Return m_Serial_TX
        End Get
        Set(ByVal Value As String)
            m_Serial_TX = Value
        End Set
    End Property

    Public Property Ref_Item_CD() As String
       Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_Item_CD = Value
        End Set
    End Property

    Public Property Discontinued_YN() As String
       Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal Value As String)
            m_Discontinued_YN = Value
        End Set
    End Property

    Public Property Order_Multiple_NR() As Nullable(Of Decimal)
       Get
            Return m_Order_Multiple_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Order_Multiple_NR = Value
        End Set
    End Property

    Public Property Skid_NR() As Nullable(Of Decimal)
       Get
            Return m_Skid_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Skid_NR = Value
        End Set
    End Property

    Public Property Warehouse_Item_Detail_ID() As Nullable(Of Decimal)
       Get
            Return m_Warehouse_Item_Detail_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Warehouse_Item_Detail_ID = Value
        End Set
    End Property

    Public Property Ref_Receive_Sts_CD() As String
       Get
            Return m_Ref_Receive_Sts_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_Receive_Sts_CD = Value
        End Set
    End Property


    ''' <summary>
    ''' Declared after the region that holds its field, but the getter and setter still work only on
    ''' m_OriginalMod_DT.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_OriginalMod_DT = Value
        End Set
    End Property

End Class
