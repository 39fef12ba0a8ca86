' Holds one row of values tying a Kit_ID, Item_ID and Kit_Item_ID to a Qty_NR with audit stamps,
' plus names, item numbers, two price figures, a cost and an Invoice_Dtl_ID. Each property passes
' straight through to one private field, so nothing is derived: no price is multiplied by Qty_NR
' and no total is kept. The bookkeeping flags and OriginalMod_DT stay as callers set them, and
' editing any other property leaves them unchanged.
Imports GalriVik
<Serializable()> Public Class dtoInvoiceDtlKit
    ''' <summary>
    ''' Kit_ID, Item_ID and Kit_Item_ID are three separate nullable IDs; the class does not check
    ''' that they differ or that any of them is set.
    ''' </summary>
    Private m_Kit_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Kit_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Qty_NR accepts any decimal, including 0, negatives and fractions such as 1.5, and Nothing
    ''' stays distinct from 0.
    ''' </summary>
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

#Region " Public Properties "

    ''' <summary>
    ''' No code here copies Mod_DT into this field; only a caller's assignment sets it.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
#Region " Dto Base Properties "
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Neither created nor checked in this class; each instance keeps only what a caller assigns.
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
    ''' None of the setters below raises HasChanges, so a caller that edits a price or quantity must
    ''' set it itself.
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

    Public Property Kit_ID() As Nullable(Of Decimal)
        Get
            Return m_Kit_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Kit_ID = Value
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Item_ID = Value
        End Set
    End Property

    Public Property Kit_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Kit_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Kit_Item_ID = Value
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

    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_OriginalMod_DT = Value
        End Set
    End Property

#End Region

    Private m_Name_TX As String
    Private m_ItemNum As String
    ''' <summary>
    ''' Base_Name_TX and BaseItemNum form a second name and number pair beside Name_TX and ItemNum;
    ''' nothing copies one pair into the other, so each must be filled separately.
    ''' </summary>
    Private m_Base_Name_TX As String
    Private m_BaseItemNum As String
    ''' <summary>
    ''' Reg_Price_NR and Reg_Kit_Dtl_Price_NR have no computed relation: with Reg_Price_NR 20 and
    ''' Reg_Kit_Dtl_Price_NR 15, both are kept as is and neither is scaled by Qty_NR.
    ''' </summary>
    Private m_Reg_Price_NR As Nullable(Of Decimal)
    Private m_Invoice_Dtl_ID As Nullable(Of Decimal)
    Private m_Reg_Kit_Dtl_Price_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Cost_NR is likewise stored as assigned, apart from both prices and from Qty_NR.
    ''' </summary>
    Private m_Cost_NR As Nullable(Of Decimal)
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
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

    Public Property Base_Name_TX() As String
        Get
            Return m_Base_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Base_Name_TX = Value
        End Set
    End Property

    Public Property BaseItemNum() As String
        Get
            Return m_BaseItemNum
        End Get
        Set(ByVal Value As String)
            m_BaseItemNum = Value
        End Set
    End Property

    Public Property Reg_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_Price_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Reg_Price_NR = Value
        End Set
    End Property

    Public Property Invoice_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Invoice_Dtl_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Invoice_Dtl_ID = Value
        End Set
    End Property

    Public Property Reg_Kit_Dtl_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_Kit_Dtl_Price_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Reg_Kit_Dtl_Price_NR = Value
        End Set
    End Property

    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Cost_NR = Value
        End Set
    End Property

End Class
