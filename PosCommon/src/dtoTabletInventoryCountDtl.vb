' Holds one line of an inventory count (a Tablet_Inventory_Count_Dtl row) as a serializable set of
' properties over private fields, with no calculations or checks. Besides its own keys, it carries
' the parent Inventory_Count_ID and item details set by callers: name, style, size, colour, vendor
' and unit. It also holds a counted quantity and cost next to a current-inventory figure and date.
' DtoGUID and the tracking flags are caller-managed, as in the header record.
Option Explicit On

Imports System
''' <summary>
''' This file contains the DTO (Data transfer Object) for the Tablet_Inventory_Count_Dtl table.
''' </summary>
<Serializable()> _
Public Class dtoTabletInventoryCountDtl
    ''' <summary>
    ''' A new instance holds Nothing here, and reading .Value before it is set throws.
    ''' </summary>
    Private m_Inventory_Count_Dtl_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' This has the same type as dtoTabletInventoryCount.Inventory_Count_ID. VB's = on Nullables
    ''' yields Nothing when either side is Nothing, so check HasValue before matching a line to its
    ''' header.
    ''' </summary>
    Private m_Inventory_Count_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Qty_NR and Cost_NR are independent nullable Decimals, and no extended value is stored. A
    ''' caller wanting a line total multiplies them after checking both HasValue; for example, 4
    ''' units at 2.50 gives 10.00.
    ''' </summary>
    Private m_Qty_NR As System.Nullable(Of Decimal)
    Private m_Cost_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' This is stored as given; the class does not check it against any location.
    ''' </summary>
    Private m_Location_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' None of the audit fields is stamped by a setter; each holds only what a caller assigns.
    ''' </summary>
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Style, size and the vendor and colour name strings are free text held alongside the numeric
    ''' Mfg_ID and Color_ID. The class keeps the text and the IDs independent, so they can disagree.
    ''' </summary>
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Mfg_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Color_ID and Color_Name_TX are set separately; changing one leaves the other as it was.
    ''' </summary>
    Private m_Color_ID As System.Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    ''' <summary>
    ''' This is free text, so item numbers compare as strings: "A10" and "a10" differ under
    ''' String.Equals.
    ''' </summary>
    Private m_ItemNum As String
    ''' <summary>
    ''' Unlike the String _CD members in the other records, this code is a nullable Decimal.
    ''' </summary>
    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' This is kept apart from Qty_NR, and no variance is computed. For example, a
    ''' Current_Inventory_NR of 12 and a Qty_NR of 9 stay as two values, and a caller subtracts them
    ''' to get 3.
    ''' </summary>
    Private m_Current_Inventory_NR As System.Nullable(Of Decimal)
    Private m_Current_Inventory_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' This is a String, unlike the Decimal Inventory_Count_Dtl_ID, and neither ID is filled from
    ''' the other.
    ''' </summary>
    Private m_Local_Inventory_Count_Dtl_ID As String
    ''' <summary>
    ''' This is kept apart from Mod_DT; each holds the last value assigned.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' This holds whatever Guid a caller assigns; none is created here.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' No setter in this class raises this flag.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
    Public Property Inventory_Count_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Inventory_Count_Dtl_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Inventory_Count_Dtl_ID = Value
        End Set
    End Property
    Public Property Inventory_Count_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Inventory_Count_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Inventory_Count_ID = Value
        End Set
    End Property
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Item_ID = Value
        End Set
    End Property
    Public Property Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Qty_NR = Value
        End Set
    End Property
    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Cost_NR = Value
        End Set
    End Property
    Public Property Location_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Location_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Location_ID = Value
        End Set
    End Property
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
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
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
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
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            m_Style_TX = Value
        End Set
    End Property
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            m_Size_TX = Value
        End Set
    End Property
    Public Property Mfg_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Mfg_ID = Value
        End Set
    End Property
    Public Property Color_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Color_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Color_ID = Value
        End Set
    End Property
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Vendor_Name_TX = Value
        End Set
    End Property
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Color_Name_TX = Value
        End Set
    End Property
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal Value As String)
            m_ItemNum = Value
        End Set
    End Property
    Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Ref_Unit_CD = Value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the field as is, so an unset figure reads as Nothing rather than 0.
    ''' Summing these values needs GetValueOrDefault or a HasValue check.
    ''' </summary>
    Public Property Current_Inventory_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Current_Inventory_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Current_Inventory_NR = Value
        End Set
    End Property
    Public Property Current_Inventory_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Current_Inventory_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_Current_Inventory_DT = Value
        End Set
    End Property
    Public Property Local_Inventory_Count_Dtl_ID() As String
        Get
            Return m_Local_Inventory_Count_Dtl_ID
        End Get
        Set(ByVal Value As String)
            m_Local_Inventory_Count_Dtl_ID = Value
        End Set
    End Property
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_OriginalMod_DT = Value
        End Set
    End Property
End Class
