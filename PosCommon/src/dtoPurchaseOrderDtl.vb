''' <summary>
''' Carries one purchase order line as a serializable record. It holds the order and line keys, the
''' item and its descriptors, warehouse and location, ordered and received quantities, unit and case
''' costs, display names and audit stamps. Every property is a direct pass-through to its private
''' field, with no validation and no derived values. Several pairs that look alike, such as Size and
''' Size_TX, ItemNum and ItemNo, or the unit and case figures, are fully independent and must be
''' filled separately. The GUID and the inserted, changed and deleted flags are managed only by the
''' callers that track and save these lines.
''' </summary>
<Serializable()> _
Public Class dtoPurchaseOrderDtl
    ''' <summary>
    ''' PO_Detail_ID and PO_ID are both nullable, so a line can exist before either key is known.
    ''' Code matching lines to orders must handle Nothing.
    ''' </summary>
    Private m_PO_Detail_ID As System.Nullable(Of Decimal)
    Private m_PO_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Vendor_PartNo_TX is spelled differently from Vendor_Part_No in dtoPromoItem. Copying between
    ''' the two classes needs an explicit mapping.
    ''' </summary>
    Private m_Vendor_PartNo_TX As String
    Private m_Item_Desc_TX As String
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Qty_NR and Cost_NR are nullable Decimals. No line total is computed or stored anywhere in
    ''' this class.
    ''' </summary>
    Private m_Qty_NR As System.Nullable(Of Decimal)
    Private m_Cost_NR As System.Nullable(Of Decimal)
    Private m_Comments_TX As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Style_TX As String
    ''' <summary>
    ''' Size_TX and Size are two separate Strings; setting one leaves the other unchanged.
    ''' </summary>
    Private m_Size_TX As String
    Private m_Size As String
    Private m_Unit_Name_TX As String
    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Private m_Color_ID As System.Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    ''' <summary>
    ''' ItemNum and ItemNo are independent Strings, and no member keeps them equal.
    ''' </summary>
    Private m_ItemNum As String
    ''' <summary>
    ''' Ref_Unit_CD is numeric even though other code fields here are Strings. Unit_Name_TX and
    ''' Vendor_Unit_TX are stored on their own and are not derived from it.
    ''' </summary>
    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    ''' <summary>
    ''' Default_Warehouse_Location_ID is independent of Warehouse_ID. Nothing checks that the
    ''' location belongs to that warehouse, and Location_Name_TX is not looked up from either.
    ''' </summary>
    Private m_Default_Warehouse_Location_ID As System.Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    ''' <summary>
    ''' Received_Qty is not compared with Qty_NR, so a value above, below or equal to the ordered
    ''' quantity is stored as given.
    ''' </summary>
    Private m_Received_Qty As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Case_Cost_NR, Case_Qty_NR and Case_NR are not derived from Cost_NR or Qty_NR. For example, a
    ''' case cost of 12.00 with a case quantity of 6 is kept as those two numbers; no per-unit 2.00
    ''' is computed or written into Cost_NR.
    ''' </summary>
    Private m_Case_Cost_NR As System.Nullable(Of Decimal)
    Private m_Case_Qty_NR As System.Nullable(Of Decimal)
    Private m_Case_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Discontinued_YN is a String flag, and this class does not act on it.
    ''' </summary>
    Private m_Discontinued_YN As String
    Private m_Ref_Item_CD As String
    ''' <summary>
    ''' Category_Name_Tx and Dept_Name_Tx use a lower-case x in their names. Code matching
    ''' properties by exact, case-sensitive name must use that spelling.
    ''' </summary>
    Private m_Category_Name_Tx As String
    Private m_Dept_Name_Tx As String
    Private m_ItemNo As String
    ''' <summary>
    ''' Sort_Order_NR is a nullable Decimal. Code that sorts lines by it has to decide where lines
    ''' with Nothing belong.
    ''' </summary>
    Private m_Sort_Order_NR As System.Nullable(Of Decimal)
    Private m_Vendor_Unit_TX As String
    ''' <summary>
    ''' OriginalMod_DT is separate from Mod_DT, and no member copies one into the other.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of Date)
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property
    ''' <summary>
    ''' Setting IsDeleted only marks the line; all its data stays in place.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property
    Public Property PO_Detail_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_PO_Detail_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_PO_Detail_ID = Value
        End Set
    End Property
    Public Property PO_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_PO_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_PO_ID = Value
        End Set
    End Property
    Public Property Item_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Item_ID = Value
        End Set
    End Property
    Public Property Vendor_PartNo_TX As String
        Get
            Return Me.m_Vendor_PartNo_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Vendor_PartNo_TX = Value
        End Set
    End Property
    Public Property Item_Desc_TX As String
        Get
            Return Me.m_Item_Desc_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Item_Desc_TX = Value
        End Set
    End Property
    Public Property Warehouse_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Warehouse_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Warehouse_ID = Value
        End Set
    End Property
    Public Property Qty_NR As System.Nullable(Of Decimal)
        Get
            Return Me.m_Qty_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Qty_NR = Value
        End Set
    End Property
    Public Property Cost_NR As System.Nullable(Of Decimal)
        Get
            Return Me.m_Cost_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Cost_NR = Value
        End Set
    End Property
    Public Property Comments_TX As String
        Get
            Return Me.m_Comments_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Comments_TX = Value
        End Set
    End Property
    Public Property Creat_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Creat_DT = Value
        End Set
    End Property
    Public Property Creat_BY As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Creat_BY = Value
        End Set
    End Property
    Public Property Mod_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Mod_DT = Value
        End Set
    End Property
    Public Property Mod_BY As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Mod_BY = Value
        End Set
    End Property
    Public Property Activ_YN As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Activ_YN = Value
        End Set
    End Property
    Public Property Style_TX As String
        Get
            Return Me.m_Style_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Style_TX = Value
        End Set
    End Property
    Public Property Size_TX As String
        Get
            Return Me.m_Size_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Size_TX = Value
        End Set
    End Property
    Public Property Size As String
        Get
            Return Me.m_Size
        End Get
        Set(ByVal Value As String)
            Me.m_Size = Value
        End Set
    End Property
    Public Property Unit_Name_TX As String
        Get
            Return Me.m_Unit_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Unit_Name_TX = Value
        End Set
    End Property
    Public Property Mfg_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Mfg_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Mfg_ID = Value
        End Set
    End Property
    Public Property Color_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Color_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Color_ID = Value
        End Set
    End Property
    Public Property Vendor_Name_TX As String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Vendor_Name_TX = Value
        End Set
    End Property
    Public Property Color_Name_TX As String
        Get
            Return Me.m_Color_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Color_Name_TX = Value
        End Set
    End Property
    Public Property ItemNum As String
        Get
            Return Me.m_ItemNum
        End Get
        Set(ByVal Value As String)
            Me.m_ItemNum = Value
        End Set
    End Property
    Public Property Ref_Unit_CD As System.Nullable(Of Decimal)
        Get
            Return Me.m_Ref_Unit_CD
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Ref_Unit_CD = Value
        End Set
    End Property
    Public Property Warehouse_Name_TX As String
        Get
            Return Me.m_Warehouse_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Warehouse_Name_TX = Value
        End Set
    End Property
    Public Property Default_Warehouse_Location_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Default_Warehouse_Location_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Default_Warehouse_Location_ID = Value
        End Set
    End Property
    Public Property Location_Name_TX As String
        Get
            Return Me.m_Location_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Location_Name_TX = Value
        End Set
    End Property
    Public Property Received_Qty As System.Nullable(Of Decimal)
        Get
            Return Me.m_Received_Qty
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Received_Qty = Value
        End Set
    End Property
    Public Property Case_Cost_NR As System.Nullable(Of Decimal)
        Get
            Return Me.m_Case_Cost_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Case_Cost_NR = Value
        End Set
    End Property
    Public Property Case_Qty_NR As System.Nullable(Of Decimal)
        Get
            Return Me.m_Case_Qty_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Case_Qty_NR = Value
        End Set
    End Property
    Public Property Case_NR As System.Nullable(Of Decimal)
        Get
            Return Me.m_Case_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Case_NR = Value
        End Set
    End Property
    Public Property Discontinued_YN As String
        Get
            Return Me.m_Discontinued_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Discontinued_YN = Value
        End Set
    End Property
    Public Property Ref_Item_CD As String
        Get
            Return Me.m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Item_CD = Value
        End Set
    End Property
    Public Property Category_Name_Tx As String
        Get
            Return Me.m_Category_Name_Tx
        End Get
        Set(ByVal Value As String)
            Me.m_Category_Name_Tx = Value
        End Set
    End Property
    Public Property Dept_Name_Tx As String
        Get
            Return Me.m_Dept_Name_Tx
        End Get
        Set(ByVal Value As String)
            Me.m_Dept_Name_Tx = Value
        End Set
    End Property
    Public Property ItemNo As String
        Get
            Return Me.m_ItemNo
        End Get
        Set(ByVal Value As String)
            Me.m_ItemNo = Value
        End Set
    End Property
    Public Property Sort_Order_NR As System.Nullable(Of Decimal)
        Get
            Return Me.m_Sort_Order_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Sort_Order_NR = Value
        End Set
    End Property
    Public Property Vendor_Unit_TX As String
        Get
            Return Me.m_Vendor_Unit_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Vendor_Unit_TX = Value
        End Set
    End Property
    Public Property OriginalMod_DT As System.Nullable(Of Date)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_OriginalMod_DT = Value
        End Set
    End Property
End Class
