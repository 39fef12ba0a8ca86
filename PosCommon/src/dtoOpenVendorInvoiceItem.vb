' Holds one record keyed by Inventory_Receive_Dtl_ID, with its parent Inventory_Receive_ID, the
' PO_Dtl_ID it refers to, quantities, and descriptive text columns. It is a passive serializable
' container in which every property is a direct get/set over its own field. Values such as
' AvailableInvoiceQty are stored as supplied rather than derived. Unlike the other record classes
' in this document, it has no OriginalMod_DT member. DtoGUID and the IsInserted, HasChanges and
' IsDeleted flags are set only by callers.
Imports System
Imports GalriVik

''' <summary>
''' Serializable copies every private field, flags included. Renaming or retyping an m_ field alters
''' the serialized form.
''' </summary>
<Serializable()> _
Public Class dtoOpenVendorInvoiceItem

#Region " Private Attributes "

    ''' <summary>
    ''' Accepts any Decimal or Nothing. Reading .Value while HasValue is False throws
    ''' InvalidOperationException, so check HasValue first.
    ''' </summary>
    Private m_Inventory_Receive_Dtl_ID As  Nullable(Of Decimal)
    Private m_PO_Dtl_ID As  Nullable(Of Decimal)
    ''' <summary>
    ''' Qty_NR and Cost_NR are independent and never combined here. A lifted VB product with either
    ''' side Nothing yields Nothing.
    ''' </summary>
    Private m_Qty_NR As  Nullable(Of Decimal)
    Private m_Cost_NR As  Nullable(Of Decimal)
    Private m_Location_ID As  Nullable(Of Decimal)
    Private m_Creat_DT As  Nullable(Of DateTime)
    Private m_Creat_BY As  String
    Private m_Mod_DT As  Nullable(Of DateTime)
    Private m_Mod_BY As  String
    Private m_Activ_YN As  String
    ''' <summary>
    ''' Inventory_Receive_ID is a plain value, and the class holds no reference to any parent
    ''' object, so any link is by this number only.
    ''' </summary>
    Private m_Inventory_Receive_ID As  Nullable(Of Decimal)
    Private m_Item_ID As  Nullable(Of Decimal)
    ''' <summary>
    ''' The Decimal Vendor_ID and the String Vendor_Name_TX are separate fields. Updating one does
    ''' not update the other.
    ''' </summary>
    Private m_Vendor_ID As  Nullable(Of Decimal)
    ''' <summary>
    ''' Accepts any String or Nothing, and the setter restricts it to no set of values.
    ''' </summary>
    Private m_Ref_Receive_Sts_CD As  String
    ''' <summary>
    ''' AvailableInvoiceQty is not computed from Qty_NR or any other field. If Qty_NR = 10 and
    ''' AvailableInvoiceQty = 6, then setting Qty_NR to 8 still leaves AvailableInvoiceQty at 6
    ''' until a caller reassigns it.
    ''' </summary>
    Private m_AvailableInvoiceQty As  Nullable(Of Decimal)
    ''' <summary>
    ''' Style_TX through Name_TX have the same names and types as fields in dtoMfgOrderDtl. The two
    ''' classes share no base type, so these fields are declared twice and change independently.
    ''' </summary>
    Private m_Style_TX As  String
    Private m_Size_TX As  String
    Private m_Mfg_ID As  Nullable(Of Decimal)
    Private m_Color_ID As  Nullable(Of Decimal)
    Private m_Vendor_Name_TX As  String
    Private m_Color_Name_TX As  String
    Private m_ItemNum As  String
    ''' <summary>
    ''' This is Nullable(Of Decimal) rather than String, so text values must be converted by the
    ''' caller before assignment.
    ''' </summary>
    Private m_Ref_Unit_CD As  Nullable(Of Decimal)
    Private m_Name_TX As  String
    ''' <summary>
    ''' The String PO_No_TX is kept apart from the Decimal PO_Dtl_ID, and nothing relates the two.
    ''' </summary>
    Private m_PO_No_TX As  String
    ''' <summary>
    ''' Inventory_Receive_DT is independent of Creat_DT and Mod_DT. None of the three is stamped
    ''' automatically.
    ''' </summary>
    Private m_Inventory_Receive_DT As  Nullable(Of DateTime)

    ''' <summary>
    ''' Nothing in the class assigns this. Each instance carries whatever Guid a caller sets.
    ''' </summary>
    Private m_DtoGUID As Guid

    Private m_IsInserted As Boolean

    ''' <summary>
    ''' Assigning a data property leaves this flag as it was. Callers must set HasChanges after
    ''' editing values.
    ''' </summary>
    Private m_HasChanges As Boolean

    ''' <summary>
    ''' IsDeleted and IsInserted are separate Booleans that start False and may both be True at
    ''' once.
    ''' </summary>
    Private m_IsDeleted As Boolean

#End Region

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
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


    Public Property Inventory_Receive_Dtl_ID() As  Nullable(Of Decimal)
        Get
            Return m_Inventory_Receive_Dtl_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Inventory_Receive_Dtl_ID = value
        End Set
    End Property

    Public Property PO_Dtl_ID() As  Nullable(Of Decimal)
        Get
            Return m_PO_Dtl_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_PO_Dtl_ID = value
        End Set
    End Property

    Public Property Qty_NR() As  Nullable(Of Decimal)
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Qty_NR = value
        End Set
    End Property

    Public Property Cost_NR() As  Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Cost_NR = value
        End Set
    End Property

    Public Property Location_ID() As  Nullable(Of Decimal)
        Get
            Return m_Location_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Location_ID = value
        End Set
    End Property

    Public Property Creat_DT() As  Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As  String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As  String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As  Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As  String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As  String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As  String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As  String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Inventory_Receive_ID() As  Nullable(Of Decimal)
        Get
            Return m_Inventory_Receive_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Inventory_Receive_ID = value
        End Set
    End Property

    Public Property Item_ID() As  Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Public Property Vendor_ID() As  Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    Public Property Ref_Receive_Sts_CD() As  String
        Get
            Return m_Ref_Receive_Sts_CD
        End Get
        Set(ByVal value As  String)
            m_Ref_Receive_Sts_CD = value
        End Set
    End Property

    Public Property AvailableInvoiceQty() As  Nullable(Of Decimal)
        Get
            Return m_AvailableInvoiceQty
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_AvailableInvoiceQty = value
        End Set
    End Property

    Public Property Style_TX() As  String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As  String)
            m_Style_TX = value
        End Set
    End Property

    Public Property Size_TX() As  String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As  String)
            m_Size_TX = value
        End Set
    End Property

    Public Property Mfg_ID() As  Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Mfg_ID = value
        End Set
    End Property

    Public Property Color_ID() As  Nullable(Of Decimal)
        Get
            Return m_Color_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Color_ID = value
        End Set
    End Property

    Public Property Vendor_Name_TX() As  String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As  String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    Public Property Color_Name_TX() As  String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal value As  String)
            m_Color_Name_TX = value
        End Set
    End Property

    Public Property ItemNum() As  String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal value As  String)
            m_ItemNum = value
        End Set
    End Property

    Public Property Ref_Unit_CD() As  Nullable(Of Decimal)
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Ref_Unit_CD = value
        End Set
    End Property

    Public Property Name_TX() As  String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As  String)
            m_Name_TX = value
        End Set
    End Property

    Public Property PO_No_TX() As  String
        Get
            Return m_PO_No_TX
        End Get
        Set(ByVal value As  String)
            m_PO_No_TX = value
        End Set
    End Property

    Public Property Inventory_Receive_DT() As  Nullable(Of DateTime)
        Get
            Return m_Inventory_Receive_DT
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_Inventory_Receive_DT = value
        End Set
    End Property


#End Region

End Class
