' Holds one row of values linking an Inventory_In_ID to a Qty_NR, a set of optional detail IDs
' (sale, transfer, adjustment, count, manufacturing order, receive and lot) and creation and
' modification stamps. Each property passes straight through to its private field, so the object
' keeps exactly what was assigned and validates nothing. The bookkeeping flags and OriginalMod_DT
' do not depend on the other properties: changing Qty_NR or Mod_DT neither marks HasChanges nor
' alters OriginalMod_DT, so callers must keep them in step themselves.
Imports GalriVik
<Serializable()> Public Class dtoInventoryOut
    Private m_Inventory_Out_ID As Nullable(Of Decimal)
    Private m_Inventory_In_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Qty_NR keeps Nothing apart from zero: an unset quantity reads Nothing with HasValue False, a
    ''' quantity set to 0 reads 0 with HasValue True, and any sign is accepted, so -5 is stored as
    ''' -5.
    ''' </summary>
    Private m_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Sale_Dtl_ID and the detail IDs declared after it are separate nullable fields, and the class
    ''' does not require exactly one to be set; a row can carry none, one or several, so readers
    ''' must test each HasValue.
    ''' </summary>
    Private m_Sale_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Inventory_Out_DT, Creat_DT and Mod_DT do not depend on one another; nothing fills them in or
    ''' checks their order, so a Mod_DT earlier than Creat_DT is kept as given.
    ''' </summary>
    Private m_Inventory_Out_DT As Nullable(Of Date)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Held as free text; no value is checked or normalized on set.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Transfer_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' ID if this was used for a manual inventory adjustment. It will be the ID of a record in the Inventory_Adjust_Dtl table.
    ''' </summary>
    Private m_Inventory_Adjust_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' ID if this was used for a manual inventory count adjustment. It will be the ID of a record in the Inventory_Count_Dtl table.
    ''' </summary>
    Private m_Inventory_Count_Dtl_ID As Nullable(Of Decimal)
    Private m_Mfg_Order_Dtl_ID As Nullable(Of Decimal)
    Private m_Inventory_Receive_Dtl_ID As Nullable(Of Decimal)
    Private m_Lot_Dtl_ID As Nullable(Of Decimal)

#Region " Public Properties "

    ''' <summary>
    ''' Kept apart from m_Mod_DT and never copied from it inside the class, so it holds whatever
    ''' value the caller last assigned.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
#Region " Dto Base Properties "
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' DtoGUID is not generated here; an instance keeps whatever a caller assigns, and two
    ''' instances share a value if a caller gives them the same one.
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
    ''' No data property setter raises this flag; it reflects only what callers assign.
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

    Public Property Inventory_Out_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Out_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Inventory_Out_ID = Value
        End Set
    End Property

    Public Property Inventory_In_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_In_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Inventory_In_ID = Value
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

    Public Property Sale_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Sale_Dtl_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Sale_Dtl_ID = Value
        End Set
    End Property

    Public Property Inventory_Out_DT() As Nullable(Of Date)
        Get
            Return m_Inventory_Out_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Inventory_Out_DT = Value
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

    Public Property Transfer_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Transfer_Dtl_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Transfer_Dtl_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' ID if this was used for a manual inventory adjustment. It will be the ID of a record in the Inventory_Adjust_Dtl table.
    ''' </summary>
    Public Property Inventory_Adjust_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Adjust_Dtl_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Inventory_Adjust_Dtl_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' ID if this was used for a manual inventory count adjustment. It will be the ID of a record in the Inventory_Count_Dtl table.
    ''' </summary>
    Public Property Inventory_Count_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Count_Dtl_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Inventory_Count_Dtl_ID = Value
        End Set
    End Property

    Public Property Mfg_Order_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_Order_Dtl_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Mfg_Order_Dtl_ID = Value
        End Set
    End Property

    Public Property Inventory_Receive_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Receive_Dtl_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Inventory_Receive_Dtl_ID = Value
        End Set
    End Property

    Public Property Lot_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Lot_Dtl_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Lot_Dtl_ID = Value
        End Set
    End Property

    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_OriginalMod_DT = Value
        End Set
    End Property
#End Region

End Class
