''' <summary>
''' Describes one line of a stock transfer between two locations. It holds the item, quantity,
''' source and destination, plus display values such as style, size, vendor, colour and location
''' names, ordered amount, cost, current inventory and case quantity. Every property is a plain
''' pass-through to its private field, so numeric ids and their matching text values are not kept in
''' step: changing Source_Location_ID leaves SourceLocation untouched. The flags in the first region
''' and OriginalMod_DT change only when a caller sets them, and as a Serializable type its private
''' fields define the serialized shape.
''' </summary>
<Serializable()>
Public Class dtoTransferDtl

#Region "New DtoGUID Member"

    ''' <summary>
    ''' Not generated by the class; callers assign it.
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
    ''' No setter below raises this flag, so editing Qty_NR or a location does not mark the line
    ''' changed; the caller must set it.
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
    ''' Nullable, so a line with no id yet (Nothing) is distinct from one with id 0.
    ''' </summary>
    Private m_Transfer_Dtl_ID As Nullable(Of Decimal)
    Public Property Transfer_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Transfer_Dtl_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Transfer_Dtl_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' Held only as a number; nothing here links the line to a transfer instance or checks that one
    ''' exists.
    ''' </summary>
    Private m_Transfer_ID As Nullable(Of Decimal)
    Public Property Transfer_ID() As Nullable(Of Decimal)
        Get
            Return m_Transfer_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Transfer_ID = Value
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
    ''' <summary>
    ''' Qty_NR and Ordered_NR are separate values with no rule between them. A line can hold 5
    ''' against 10 ordered, or more than was ordered, and the class keeps both.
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
    ''' Source_Location_ID and Destination_Location_ID may be equal or Nothing, because no setter
    ''' compares them.
    ''' </summary>
    Private m_Source_Location_ID As Nullable(Of Decimal)
    Public Property Source_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_Source_Location_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Source_Location_ID = Value
        End Set
    End Property
    Private m_Destination_Location_ID As Nullable(Of Decimal)
    Public Property Destination_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_Destination_Location_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Destination_Location_ID = Value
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
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' From here on, the type carries item details (style, size, manufacturer, colour and vendor)
    ''' that nothing in the class reads from an item record, so they reflect only what the caller
    ''' loaded.
    ''' </summary>
    Private m_Style_TX As String
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            m_Style_TX = Value
        End Set
    End Property
    Private m_Size_TX As String
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            m_Size_TX = Value
        End Set
    End Property
    Private m_Mfg_ID As Nullable(Of Decimal)
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Mfg_ID = Value
        End Set
    End Property
    Private m_Color_ID As Nullable(Of Decimal)
    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            Return m_Color_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Color_ID = Value
        End Set
    End Property
    Private m_Vendor_Name_TX As String
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Vendor_Name_TX = Value
        End Set
    End Property
    Private m_Color_Name_TX As String
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Color_Name_TX = Value
        End Set
    End Property
    ''' <summary>
    ''' ItemNum is text while Item_ID is a number, and the class does not link the two.
    ''' </summary>
    Private m_ItemNum As String
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal Value As String)
            m_ItemNum = Value
        End Set
    End Property
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Ref_Unit_CD = Value
        End Set
    End Property
    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property
    ''' <summary>
    ''' SourceLocation and DestinationLocation are text kept beside the numeric ids above; the
    ''' caller must set each pair together for them to agree.
    ''' </summary>
    Private m_SourceLocation As String
    Public Property SourceLocation() As String
        Get
            Return m_SourceLocation
        End Get
        Set(ByVal Value As String)
            m_SourceLocation = Value
        End Set
    End Property
    Private m_DestinationLocation As String
    Public Property DestinationLocation() As String
        Get
            Return m_DestinationLocation
        End Get
        Set(ByVal Value As String)
            m_DestinationLocation = Value
        End Set
    End Property
    Private m_Ordered_NR As Nullable(Of Decimal)
    Public Property Ordered_NR() As Nullable(Of Decimal)
        Get
            Return m_Ordered_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Ordered_NR = Value
        End Set
    End Property
    ''' <summary>
    ''' Wholesale_YN, Finished_YN and InventoryTransfered_YN are strings, so any text or Nothing is
    ''' accepted, and nothing here ties one marker to another.
    ''' </summary>
    Private m_Wholesale_YN As String
    Public Property Wholesale_YN() As String
        Get
            Return m_Wholesale_YN
        End Get
        Set(ByVal Value As String)
            m_Wholesale_YN = Value
        End Set
    End Property
    Private m_Finished_YN As String
    Public Property Finished_YN() As String
        Get
            Return m_Finished_YN
        End Get
        Set(ByVal Value As String)
            m_Finished_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored unchanged; no total is computed from Cost_NR and Qty_NR.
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
    ''' <summary>
    ''' Stored as given; no code here adjusts it by Qty_NR.
    ''' </summary>
    Private m_Current_Invetory_NR As Nullable(Of Decimal)
    Public Property Current_Invetory_NR() As Nullable(Of Decimal)
        Get
            Return m_Current_Invetory_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Current_Invetory_NR = Value
        End Set
    End Property
    ''' <summary>
    ''' Independent of Qty_NR; neither is derived from the other.
    ''' </summary>
    Private m_Case_Qty_NR As Nullable(Of Decimal)
    Public Property Case_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Case_Qty_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Case_Qty_NR = Value
        End Set
    End Property
    Private m_InventoryTransfered_YN As String
    Public Property InventoryTransfered_YN() As String
        Get
            Return m_InventoryTransfered_YN
        End Get
        Set(ByVal Value As String)
            m_InventoryTransfered_YN = Value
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
