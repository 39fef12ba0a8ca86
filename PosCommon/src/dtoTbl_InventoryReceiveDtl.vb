''' <summary>
''' Describes one line of an inventory receipt: the receipt and purchase-order line it refers to,
''' the item, quantity, case quantity, cost and location, three product dates, a serial text and
''' audit fields. Properties are plain reads and writes of private fields with no checks, so a line
''' holds whatever quantity, cost or date combination a caller supplies. The flags in the first
''' region travel with the data but change only when a caller sets them. It is marked Serializable,
''' so the private field names and types define what is stored.
''' </summary>
<Serializable()>
Public Class dtoTbl_InventoryReceiveDtl

#Region "New DtoGUID Member"

    ''' <summary>
    ''' The class never assigns this itself; callers must set it before relying on it to identify
    ''' the line.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    ''' <summary>
    ''' No setter in the class raises this flag, so changing Qty_NR or Cost_NR does not mark the
    ''' line changed; the caller must set it.
    ''' </summary>
    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Nullable: Nothing means no id has been assigned yet, which a value of 0 could not express.
    ''' </summary>
    Private m_Inventory_Receive_Dtl_ID As Nullable(Of Decimal)
    Public Property Inventory_Receive_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Receive_Dtl_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Inventory_Receive_Dtl_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' PO_Dtl_ID and Inventory_Receive_ID are separate numbers, and nothing here relates one to the
    ''' other.
    ''' </summary>
    Private m_PO_Dtl_ID As Nullable(Of Decimal)
    Public Property PO_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_PO_Dtl_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_PO_Dtl_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' Qty_NR and Case_Qty_NR are stored independently. Neither is derived from the other, so
    ''' setting Qty_NR to 24 leaves Case_Qty_NR unchanged.
    ''' </summary>
    Private m_Qty_NR As Nullable(Of Decimal)
    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Qty_NR = Value
        End Set
    End Property
    ''' <summary>
    ''' Any value is stored, including Nothing, zero or a negative cost.
    ''' </summary>
    Private m_Cost_NR As Nullable(Of Decimal)
    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Cost_NR = Value
        End Set
    End Property
    Private m_Location_ID As Nullable(Of Decimal)
    Public Property Location_ID() As Nullable(Of Decimal)
        Get
            Return m_Location_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Location_ID = Value
        End Set
    End Property
    Private m_Creat_DT As Nullable(Of Date)
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Creat_DT = Value
        End Set
    End Property
    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property
    Private m_Mod_DT As Nullable(Of Date)
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Mod_DT = Value
        End Set
    End Property
    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property
    ''' <summary>
    ''' Text rather than Boolean, so any string or Nothing passes through unchecked.
    ''' </summary>
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    Private m_Inventory_Receive_ID As Nullable(Of Decimal)
    Public Property Inventory_Receive_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Receive_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Inventory_Receive_ID = Value
        End Set
    End Property
    Private m_Item_ID As Nullable(Of Decimal)
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Item_ID = Value
        End Set
    End Property
    Private m_Case_Qty_NR As Nullable(Of Decimal)
    Public Property Case_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Case_Qty_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Case_Qty_NR = Value
        End Set
    End Property
    ''' <summary>
    ''' Product_Exp_DT, Discount_DT and Last_Sellable_DT have no ordering rule here; a Discount_DT
    ''' later than Product_Exp_DT is kept as given.
    ''' </summary>
    Private m_Product_Exp_DT As Nullable(Of Date)
    Public Property Product_Exp_DT() As Nullable(Of Date)
        Get
            Return m_Product_Exp_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Product_Exp_DT = Value
        End Set
    End Property
    Private m_Discount_DT As Nullable(Of Date)
    Public Property Discount_DT() As Nullable(Of Date)
        Get
            Return m_Discount_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Discount_DT = Value
        End Set
    End Property
    Private m_Last_Sellable_DT As Nullable(Of Date)
    Public Property Last_Sellable_DT() As Nullable(Of Date)
        Get
            Return m_Last_Sellable_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Last_Sellable_DT = Value
        End Set
    End Property
    ''' <summary>
    ''' Free text with no format or length check.
    ''' </summary>
    Private m_Serial_TX As String
    Public Property Serial_TX() As String
        Get
            Return m_Serial_TX
        End Get
        Set(ByVal Value As String)
            m_Serial_TX = Value
        End Set
    End Property
    ''' <summary>
    ''' Not linked to Mod_DT; both are written only by callers.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
