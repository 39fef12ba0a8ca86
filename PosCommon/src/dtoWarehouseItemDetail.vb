<Serializable()> _
Public Class dtoWarehouseItemDetail

    ''' <summary>
    ''' Binary serialization writes these private fields by name. Renaming or retyping one can stop
    ''' older saved data from reading back.
    ''' </summary>
    Private m_Warehouse_Item_Detail_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Warehouse_ID and Item_ID are plain values. Nothing here stops two records from holding the
    ''' same pair.
    ''' </summary>
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Skid_NR and Warehouse_Case_Qty_NR are unchecked Decimals. Zero, negative or fractional
    ''' values pass, and Nothing means unset, not 0.
    ''' </summary>
    Private m_Skid_NR As Nullable(Of Decimal)
    Private m_Warehouse_Case_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Primary_Warehouse_YN is a per-record string. Nothing here stops several records for the same
    ''' Item_ID from all being marked primary.
    ''' </summary>
    Private m_Primary_Warehouse_YN As String
    ''' <summary>
    ''' Kept apart from Mod_DT and never copied from it here.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    '
    ' Persistence Status Instance Data
    '
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The flags start False. The caller sets each one; none is derived from another.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    '
    ' Default Constructor
    '
    Public Sub New()
    End Sub

    '
    ' Public Properties
    '
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property

    Public Property Warehouse_Item_Detail_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_Item_Detail_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Warehouse_Item_Detail_ID = value
        End Set
    End Property

    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Warehouse_ID = value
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

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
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

    Public Property Warehouse_Case_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_Case_Qty_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Warehouse_Case_Qty_NR = value
        End Set
    End Property

    Public Property Primary_Warehouse_YN() As String
        Get
            Return m_Primary_Warehouse_YN
        End Get
        Set(value As String)
            m_Primary_Warehouse_YN = value
        End Set
    End Property

    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
