''' <summary>
''' Represents one kit component line: the kit, the parent item and the component item, its
''' quantity, names and item numbers for both the component and the base item, a target margin,
''' regular and extended prices, cost, an invoice detail link, audit stamps and tracking flags.
''' Every property is a plain field read and write, so prices, margins and extensions are stored
''' exactly as supplied and are never recalculated here. The class is Serializable with default
''' field serialization, so its private field names and types form the serialized shape.
''' </summary>
<Serializable()> _
Public Class dtoKit

    Private m_Kit_ID As Nullable(Of Decimal)
    Public Property Kit_ID() As Nullable(Of Decimal)
        Get
            Return m_Kit_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Kit_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Item_ID and Kit_Item_ID are separate nullable keys; the class does not check that they
    ''' differ or that either is present.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Private m_Kit_Item_ID As Nullable(Of Decimal)
    Public Property Kit_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Kit_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Kit_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Qty_NR is not linked to Ext_Price_NR. Raising Qty_NR from 2 to 3 leaves Ext_Price_NR at its
    ''' old value until the caller reassigns it.
    ''' </summary>
    Private m_Qty_NR As Nullable(Of Decimal)
    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Qty_NR = value
        End Set
    End Property

    Private m_Creat_DT As Nullable(Of Date)
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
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

    ''' <summary>
    ''' Creat_DT and Mod_DT are nullable and never stamped by this class, so Nothing means no date
    ''' was supplied.
    ''' </summary>
    Private m_Mod_DT As Nullable(Of Date)
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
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

    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Name_TX and ItemNum sit beside Base_Name_TX and BaseItemNum as two independent name and
    ''' number pairs, none copied from another.
    ''' </summary>
    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    Private m_ItemNum As String
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal value As String)
            m_ItemNum = value
        End Set
    End Property

    Private m_Base_Name_TX As String
    Public Property Base_Name_TX() As String
        Get
            Return m_Base_Name_TX
        End Get
        Set(ByVal value As String)
            m_Base_Name_TX = value
        End Set
    End Property

    Private m_BaseItemNum As String
    Public Property BaseItemNum() As String
        Get
            Return m_BaseItemNum
        End Get
        Set(ByVal value As String)
            m_BaseItemNum = value
        End Set
    End Property

    ''' <summary>
    ''' Kit_Target_Margin_NR has no range or scale rule here, so 25, 0.25 and negative values are
    ''' all accepted unchanged.
    ''' </summary>
    Private m_Kit_Target_Margin_NR As Nullable(Of Decimal)
    Public Property Kit_Target_Margin_NR() As Nullable(Of Decimal)
        Get
            Return m_Kit_Target_Margin_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Kit_Target_Margin_NR = value
        End Set
    End Property

    ' TFS 12508
    ' Replace main kit form Sales/Base price with RegPrice for historical value of retaining Kit's Sales Price when Add\Delete Kit components with new prices.
    Private m_Reg_Price_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Reg_Price_NR is stored independently of the component prices, so adding or removing a
    ''' component does not alter it through this class.
    ''' </summary>
    Public Property Reg_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_Price_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Reg_Price_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Invoice_Dtl_ID is Nothing unless a caller sets it, so a kit line with no invoice link shows
    ''' HasValue as False rather than holding 0.
    ''' </summary>
    Private m_Invoice_Dtl_ID As Nullable(Of Decimal)
    Public Property Invoice_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Invoice_Dtl_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Invoice_Dtl_ID = value
        End Set
    End Property
    ' End TFS 12508

    Private m_Reg_Kit_Dtl_Price_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Reg_Kit_Dtl_Price_NR, Ext_Price_NR and Cost_NR are independent decimals. Decimal keeps a
    ''' value such as 19.99 exact, and no relation such as price above cost is enforced.
    ''' </summary>
    Public Property Reg_Kit_Dtl_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_Kit_Dtl_Price_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Reg_Kit_Dtl_Price_NR = value
        End Set
    End Property

    Private m_Ext_Price_NR As Nullable(Of Decimal)
    Public Property Ext_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Ext_Price_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ext_Price_NR = value
        End Set
    End Property

    Private m_Cost_NR As Nullable(Of Decimal)
    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Cost_NR = value
        End Set
    End Property

    ''' <summary>
    ''' OriginalMod_DT is never set from Mod_DT here; both must be assigned for them to match.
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

    ''' <summary>
    ''' DtoGUID keeps the default Guid until assigned, because no constructor sets it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' The property setters do not raise HasChanges, so editing a price leaves it False unless the
    ''' caller also sets it.
    ''' </summary>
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
End Class
