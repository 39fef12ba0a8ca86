' Holds the values of one record keyed by Mfg_Order_Dtl_ID and tied to a parent by Mfg_Order_ID,
' along with descriptive text copied beside the numeric IDs. It is a passive serializable
' container: every property reads or writes one private field directly, with no validation,
' conversion or derived values. Numbers are Nullable(Of Decimal) and dates are Nullable(Of
' DateTime), so an unset value stays Nothing rather than becoming zero or a fixed date. Callers
' alone set the DtoGUID, IsInserted, HasChanges and IsDeleted bookkeeping members and act on them.
Imports System
Imports GalriVik

''' <summary>
''' Serializable makes runtime serialization copy every private field, the four bookkeeping fields
''' included. Renaming or retyping any m_ field therefore changes the serialized shape of an
''' instance.
''' </summary>
<Serializable()> _
Public Class dtoMfgOrderDtl

#Region " Private Attributes "

    ''' <summary>
    ''' Accepts any Decimal, fractional or negative, or Nothing. Nothing is a state apart from 0,
    ''' and reading .Value while HasValue is False throws InvalidOperationException.
    ''' </summary>
    Private m_Mfg_Order_Dtl_ID As  Nullable(Of Decimal)
    Private m_Mfg_Order_ID As  Nullable(Of Decimal)
    Private m_Item_ID As  Nullable(Of Decimal)
    ''' <summary>
    ''' Qty_NR and Cost_NR are kept apart, and the class never multiplies them. In VB a lifted
    ''' product with either side Nothing is Nothing, so Qty_NR = 4 with Cost_NR unset gives Nothing,
    ''' not 0.
    ''' </summary>
    Private m_Qty_NR As  Nullable(Of Decimal)
    Private m_Cost_NR As  Nullable(Of Decimal)
    Private m_Warehouse_ID As  Nullable(Of Decimal)
    Private m_Location_ID As  Nullable(Of Decimal)
    ''' <summary>
    ''' Creat_DT and Mod_DT are independent and neither is stamped automatically. An unset date is
    ''' Nothing, which differs from DateTime.MinValue, so check HasValue before use.
    ''' </summary>
    Private m_Creat_DT As  Nullable(Of DateTime)
    Private m_Creat_BY As  String
    Private m_Mod_DT As  Nullable(Of DateTime)
    Private m_Mod_BY As  String
    ''' <summary>
    ''' Accepts any String or Nothing, and the setter restricts it to no set of values, so
    ''' comparisons must allow for Nothing.
    ''' </summary>
    Private m_Activ_YN As  String
    Private m_Style_TX As  String
    Private m_Size_TX As  String
    Private m_Mfg_ID As  Nullable(Of Decimal)
    Private m_Color_ID As  Nullable(Of Decimal)
    Private m_Vendor_Name_TX As  String
    Private m_Color_Name_TX As  String
    ''' <summary>
    ''' ItemNum is a String held beside the Decimal Item_ID, and nothing keeps the two consistent.
    ''' Setting one leaves the other as it was.
    ''' </summary>
    Private m_ItemNum As  String
    ''' <summary>
    ''' Unlike the String columns around it, this is Nullable(Of Decimal), so a caller holding text
    ''' must convert it before assigning.
    ''' </summary>
    Private m_Ref_Unit_CD As  Nullable(Of Decimal)
    Private m_Name_TX As  String
    Private m_Location As  String
    Private m_Size_Units_NR As  Nullable(Of Decimal)
    ''' <summary>
    ''' Catalog_Cost_NR is stored apart from Cost_NR, and neither is derived from the other.
    ''' </summary>
    Private m_Catalog_Cost_NR As  Nullable(Of Decimal)
    Private m_Ref_Item_CD As  String
    ''' <summary>
    ''' OriginalMod_DT is a separate field from m_Mod_DT. Assigning Mod_DT never touches it, so the
    ''' two differ until a caller copies one into the other.
    ''' </summary>
    Private m_OriginalMod_DT As  Nullable(Of DateTime)

    ''' <summary>
    ''' No member of the class assigns this, so each instance holds whatever Guid a caller gives it.
    ''' Distinct instances get distinct values only if callers supply them.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' A Boolean field starts False. It changes only when a caller sets IsInserted.
    ''' </summary>
    Private m_IsInserted As Boolean

    ''' <summary>
    ''' Setting any data property leaves this flag unchanged. Code that edits values must also set
    ''' HasChanges to True for the edit to show here.
    ''' </summary>
    Private m_HasChanges As Boolean

    ''' <summary>
    ''' IsDeleted and IsInserted are independent, and the class allows both to be True at once.
    ''' Callers decide which one wins.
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


    Public Property Mfg_Order_Dtl_ID() As  Nullable(Of Decimal)
        Get
            Return m_Mfg_Order_Dtl_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Mfg_Order_Dtl_ID = value
        End Set
    End Property

    Public Property Mfg_Order_ID() As  Nullable(Of Decimal)
        Get
            Return m_Mfg_Order_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Mfg_Order_ID = value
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

    Public Property Warehouse_ID() As  Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Warehouse_ID = value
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

    Public Property Location() As  String
        Get
            Return m_Location
        End Get
        Set(ByVal value As  String)
            m_Location = value
        End Set
    End Property

    Public Property Size_Units_NR() As  Nullable(Of Decimal)
        Get
            Return m_Size_Units_NR
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Size_Units_NR = value
        End Set
    End Property

    Public Property Catalog_Cost_NR() As  Nullable(Of Decimal)
        Get
            Return m_Catalog_Cost_NR
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_Catalog_Cost_NR = value
        End Set
    End Property

    Public Property Ref_Item_CD() As  String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As  String)
            m_Ref_Item_CD = value
        End Set
    End Property

    Public Property OriginalMod_DT() As  Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property


#End Region

End Class
