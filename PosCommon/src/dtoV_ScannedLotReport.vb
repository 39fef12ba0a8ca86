''' <summary>
''' Holds one scanned lot-detail row joined with its lot, vendor, item and category columns as a
''' serializable set of fields that callers fill and read. Each property maps one-to-one onto a
''' private field with no logic, so derived-looking columns such as ExtPrice and Lot_Cost_NR hold
''' only what was assigned. Nullable decimals and dates let missing columns stay Nothing, and the
''' status flags and OriginalMod_DT are stored for outside code in the same way as the data.
''' </summary>
<Serializable()>
Public Class dtoV_ScannedLotReport


#Region " Property Definitions "

    Private m_Lot_ID As Decimal?
    Private m_Lot_Dtl_ID As Decimal?
    Private m_Item_ID As Decimal?
    ''' <summary>
    ''' Scan_TX is a string, so scanned text keeps its exact characters and leading zeros.
    ''' </summary>
    Private m_Scan_TX As String
    Private m_Amount_NR As Decimal?
    Private m_Qty_NR As Decimal?
    ''' <summary>
    ''' ExtPrice is not worked out from Amount_NR and Qty_NR: with Amount_NR 2.50 and Qty_NR 4,
    ''' ExtPrice still holds whatever was assigned (10.00, another number or Nothing), so changing
    ''' either input means setting ExtPrice as well.
    ''' </summary>
    Private m_ExtPrice As Decimal?
    Private m_Creat_BY As String
    Private m_Creat_DT As Date?
    Private m_Mod_BY As String
    Private m_Mod_DT As Date?
    Private m_Activ_YN As String
    ''' <summary>
    ''' The lot columns from Lot_Name_TX to Store_ID are plain copies on this instance; changing one
    ''' here does not affect any other instance carrying the same Lot_ID.
    ''' </summary>
    Private m_Lot_Name_TX As String
    Private m_Vendor_ID As Decimal?
    Private m_Receipt_DT As Date?
    Private m_Lot_Cost_NR As Decimal?
    Private m_Lot_Completed_YN As String
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' Vendor_Name_TX is held apart from Vendor_ID and is never looked up from it, so the two can
    ''' disagree if only one is set.
    ''' </summary>
    Private m_Vendor_Name_TX As String
    Private m_Name_TX As String
    Private m_Category_ID As Decimal?
    Private m_Category_Name_TX As String

    Private m_OriginalMod_DT As Date?

#End Region

#Region " Support for Databinding and Dto Status "

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Returns the GUID of this Dto
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Guid.Empty represents no Guid set.
    ''' All Dtos returned from Server have Guids.</remarks>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Status flags start False and change only through their setters; editing a data property does
    ''' not set HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean = False
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean = False
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean = False
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property


#End Region

#Region " Property Get/Set Methods "

    Public Property Lot_ID() As Decimal?
        Get
            Return Me.m_Lot_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Lot_ID = Value
        End Set
    End Property

    Public Property Lot_Dtl_ID() As Decimal?
        Get
            Return Me.m_Lot_Dtl_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Lot_Dtl_ID = Value
        End Set
    End Property

    Public Property Item_ID() As Decimal?
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Item_ID = Value
        End Set
    End Property

    Public Property Scan_TX() As String
        Get
            Return Me.m_Scan_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Scan_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Setter stores any value, including negatives and Nothing, without checking it against Qty_NR
    ''' or ExtPrice.
    ''' </summary>
    Public Property Amount_NR() As Decimal?
        Get
            Return Me.m_Amount_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Amount_NR = Value
        End Set
    End Property

    Public Property Qty_NR() As Decimal?
        Get
            Return Me.m_Qty_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Qty_NR = Value
        End Set
    End Property

    Public Property ExtPrice() As Decimal?
        Get
            Return Me.m_ExtPrice
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_ExtPrice = Value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Creat_BY = Value
        End Set
    End Property

    Public Property Creat_DT() As Date?
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Creat_DT = Value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Mod_BY = Value
        End Set
    End Property

    Public Property Mod_DT() As Date?
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Mod_DT = Value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Activ_YN = Value
        End Set
    End Property

    Public Property Lot_Name_TX() As String
        Get
            Return Me.m_Lot_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Lot_Name_TX = Value
        End Set
    End Property

    Public Property Vendor_ID() As Decimal?
        Get
            Return Me.m_Vendor_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Vendor_ID = Value
        End Set
    End Property

    Public Property Receipt_DT() As Date?
        Get
            Return Me.m_Receipt_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Receipt_DT = Value
        End Set
    End Property

    Public Property Lot_Cost_NR() As Decimal?
        Get
            Return Me.m_Lot_Cost_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Lot_Cost_NR = Value
        End Set
    End Property

    Public Property Lot_Completed_YN() As String
        Get
            Return Me.m_Lot_Completed_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Lot_Completed_YN = Value
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            Return Me.m_Store_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Store_ID = Value
        End Set
    End Property

    Public Property Vendor_Name_TX() As String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Vendor_Name_TX = Value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Name_TX = Value
        End Set
    End Property

    Public Property Category_ID() As Decimal?
        Get
            Return Me.m_Category_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Category_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Category_Name_TX is independent of Category_ID; neither setter updates the other.
    ''' </summary>
    Public Property Category_Name_TX() As String
        Get
            Return Me.m_Category_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Category_Name_TX = Value
        End Set
    End Property

#Region " Original Values for Concurrency "
    ''' <summary>
    ''' Only stores and returns the value; nothing here copies Mod_DT into it or compares the two.
    ''' </summary>
    Public Property OriginalMod_DT() As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As Date?)
            m_OriginalMod_DT = Value
        End Set
    End Property
#End Region

#End Region

End Class
