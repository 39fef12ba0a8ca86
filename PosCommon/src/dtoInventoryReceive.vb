''' <summary>
''' Carries one inventory receipt header and its detail lines as a serializable data holder. Every
''' member is a private field behind a plain get/set property, with no validation, defaults or
''' calculation. Callers fill the key, vendor, purchase-order, warehouse and audit columns, attach
''' the detail array, and use the three Boolean flags to record the row's save state; the class
''' itself never reads or changes any of them. Because the type is marked Serializable, the detail
''' array and every field are carried when an instance is serialized, so the detail element type
''' must be serializable as well.
''' </summary>
<Serializable()> _
    Public Class dtoInventoryReceive

    ''' <summary>
    ''' Holds the array reference exactly as assigned. The getter returns that same array, so
    ''' changing an element through the property changes this object's details. It stays Nothing
    ''' until a caller assigns it, so code that loops over the details must check for Nothing first.
    ''' </summary>
    Private m_InventoryReceiveDtl As dtoInventoryReceiveDtl()

    Public Property InventoryReceiveDtls() As dtoInventoryReceiveDtl()
        Get
            Return m_InventoryReceiveDtl
        End Get
        Set(ByVal value As dtoInventoryReceiveDtl())
            m_InventoryReceiveDtl = value
        End Set
    End Property
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The class never generates or checks this identifier. It returns whatever the caller stored,
    ''' so any lookup keyed on it depends on the caller setting it before use.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

#Region " Data "

    ''' <summary>
    ''' The three flags below are independent Booleans and are all False on a new instance. No
    ''' setter clears or checks the others, so callers must keep the combination meaningful, for
    ''' example a row marked both inserted and deleted.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

#Region " Columns "

    ''' <summary>
    ''' Nullable columns start with no value. Reading .Value before one is assigned throws
    ''' InvalidOperationException, so use HasValue or GetValueOrDefault wherever the key may not be
    ''' set yet, such as on a receipt that has not been saved.
    ''' </summary>
    Private m_Inventory_Receive_ID As System.Nullable(Of Decimal)
    Public Property Inventory_Receive_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Inventory_Receive_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Inventory_Receive_ID = value
        End Set
    End Property

    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    Private m_Inventory_Receive_DT As System.Nullable(Of DateTime)
    Public Property Inventory_Receive_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Inventory_Receive_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Inventory_Receive_DT = value
        End Set
    End Property

    Private m_PO_ID As System.Nullable(Of Decimal)
    Public Property PO_ID() As System.Nullable(Of Decimal)
        Get
            Return m_PO_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_PO_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The audit columns are never stamped here; Creat_DT, Creat_BY, Mod_DT and Mod_BY hold only
    ''' what the caller assigns.
    ''' </summary>
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Private m_Mod_DT As System.Nullable(Of DateTime)
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' This is a free string with no check, so any text is accepted and returned unchanged.
    ''' </summary>
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Private m_Ref_Receive_Sts_CD As String
    Public Property Ref_Receive_Sts_CD() As String
        Get
            Return m_Ref_Receive_Sts_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Receive_Sts_CD = value
        End Set
    End Property

#End Region

#Region " Extra Columns "

    ''' <summary>
    ''' Status, Vendor_Name_TX and PO_No_TX are stored apart from Vendor_ID and PO_ID. Setting an ID
    ''' does not refresh the matching text, so set both together whenever one changes.
    ''' </summary>
    Private m_Status As String
    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal value As String)
            m_Status = value
        End Set
    End Property

    Private m_Vendor_Name_TX As String
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    Private m_PO_No_TX As String
    Public Property PO_No_TX() As String
        Get
            Return m_PO_No_TX
        End Get
        Set(ByVal value As String)
            m_PO_No_TX = value
        End Set
    End Property


#End Region


#Region "New Fields"

    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Warehouse_ID = value
        End Set
    End Property

    Private m_Warehouse_Name_TX As String
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            m_Warehouse_Name_TX = value
        End Set
    End Property

    Private m_Last_Computer_Name_TX As String
    Public Property Last_Computer_Name_TX() As String
        Get
            Return m_Last_Computer_Name_TX
        End Get
        Set(ByVal value As String)
            m_Last_Computer_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Kept separate from Warehouse_ID. Nothing here copies the default into Warehouse_ID when that
    ''' has no value, so callers must apply any fallback themselves.
    ''' </summary>
    Private m_Default_Warehouse_ID As System.Nullable(Of Decimal)
    Public Property Default_Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Default_Warehouse_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Default_Warehouse_ID = value
        End Set
    End Property

    Private m_Default_Warehouse_Name_TX As String
    Public Property Default_Warehouse_Name_TX() As String
        Get
            Return m_Default_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            m_Default_Warehouse_Name_TX = value
        End Set
    End Property

    Private m_PO_Memo_TX As String
    Public Property PO_Memo_TX() As String
        Get
            Return m_PO_Memo_TX
        End Get
        Set(ByVal value As String)
            m_PO_Memo_TX = value
        End Set
    End Property

#End Region


#Region "Added 8/28/2014"
    ''' <summary>
    ''' Not computed from the detail array. It returns only what a caller assigned and is Nothing
    ''' otherwise, so it can disagree with the lines if they are edited afterwards.
    ''' </summary>
    Private m_TotalValue As System.Nullable(Of Decimal)
    Public Property TotalValue() As System.Nullable(Of Decimal)
        Get
            Return m_TotalValue
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_TotalValue = value
        End Set
    End Property
#End Region

    Private m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Held separately from Mod_DT, and setting either one leaves the other unchanged.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
