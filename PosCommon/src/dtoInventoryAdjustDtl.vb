' Holds one inventory adjustment detail record as serializable private fields behind read/write
' properties that store and return values with no checks or side effects. Identifiers, quantity
' and cost are nullable decimals, so an unset value is Nothing rather than 0, while style, size,
' names and serial stay as strings. Inventory_Adjust_ID, Item_ID and Inventory_In_ID are stored
' only as numbers; the class neither loads nor validates what they point to. DtoGUID, IsInserted,
' HasChanges and IsDeleted are stored here only, so the code that edits or saves instances must
' set them.
Imports System
Imports System.Data.SqlClient

<Serializable> Public Class dtoInventoryAdjustDtl

    ''' <summary>
    ''' Starts as Nothing on construction; reading .Value before it is assigned throws
    ''' InvalidOperationException, so test HasValue first.
    ''' </summary>
    Private m_Inventory_Adjust_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Inventory_Adjust_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Lifted arithmetic applies: with Qty_NR = 3 and Cost_NR = 2.5, Qty_NR * Cost_NR gives 7.5,
    ''' but if either is Nothing the product is Nothing rather than 0.
    ''' </summary>
    Private m_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Decimal keeps values such as 0.1 exact, so ten costs of 0.1 sum to exactly 1.0, unlike
    ''' Double.
    ''' </summary>
    Private m_Cost_NR As System.Nullable(Of Decimal)
    Private m_Location_ID As System.Nullable(Of Decimal)
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Private m_Color_ID As System.Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    ''' <summary>
    ''' Color_ID and Color_Name_TX are separate fields, as are Mfg_ID and Vendor_Name_TX. Setting an
    ''' ID neither looks up nor refreshes a name, so the two match only if the caller sets both.
    ''' </summary>
    Private m_Color_Name_TX As String
    ''' <summary>
    ''' ItemNum is text held apart from Item_ID, and nothing here keeps the two consistent.
    ''' </summary>
    Private m_ItemNum As String
    ''' <summary>
    ''' A nullable decimal, while Ref_Adjust_CD is a string, so callers must handle the two codes
    ''' with different types.
    ''' </summary>
    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Ref_Adjust_CD As String
    Private m_Inventory_In_ID As System.Nullable(Of Decimal)
    Private m_Serial_TX As String
    ''' <summary>
    ''' Kept apart from m_Mod_DT; no setter copies one into the other.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Never assigned inside the class, so a new instance keeps the default Guid until a caller
    ''' sets one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The three flags start as False and change only through their setters. Editing Qty_NR or any
    ''' other data property does not set HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Not derived from Inventory_Adjust_Dtl_ID, so a record that holds an ID can still report
    ''' False here.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Returned exactly as last assigned; the class has no code that compares current values with
    ''' earlier ones.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Takes Nothing to clear the identifier; an Integer such as 7 widens implicitly to 7D.
    ''' </summary>
    Public Property Inventory_Adjust_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Inventory_Adjust_Dtl_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Inventory_Adjust_Dtl_ID = value
        End Set
    End Property

    Public Property Inventory_Adjust_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Inventory_Adjust_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Inventory_Adjust_ID = value
        End Set
    End Property

    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The setter has no range check, so negative, zero and fractional amounts such as -2.5 are
    ''' stored alike.
    ''' </summary>
    Public Property Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Qty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Qty_NR = value
        End Set
    End Property

    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Cost_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Cost_NR = value
        End Set
    End Property

    Public Property Location_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Location_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Location_ID = value
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal value As String)
            Me.m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal value As String)
            Me.m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal value As String)
            Me.m_Activ_YN = value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return Me.m_Style_TX
        End Get
        Set(ByVal value As String)
            Me.m_Style_TX = value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return Me.m_Size_TX
        End Get
        Set(ByVal value As String)
            Me.m_Size_TX = value
        End Set
    End Property

    Public Property Mfg_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Mfg_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Mfg_ID = value
        End Set
    End Property

    Public Property Color_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Color_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Color_ID = value
        End Set
    End Property

    Public Property Vendor_Name_TX() As String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Vendor_Name_TX = value
        End Set
    End Property

    Public Property Color_Name_TX() As String
        Get
            Return Me.m_Color_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Color_Name_TX = value
        End Set
    End Property

    Public Property ItemNum() As String
        Get
            Return Me.m_ItemNum
        End Get
        Set(ByVal value As String)
            Me.m_ItemNum = value
        End Set
    End Property

    Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Ref_Unit_CD
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Ref_Unit_CD = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Name_TX = value
        End Set
    End Property

    Public Property Ref_Adjust_CD() As String
        Get
            Return Me.m_Ref_Adjust_CD
        End Get
        Set(ByVal value As String)
            Me.m_Ref_Adjust_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Only the number is stored; no check ties it to Item_ID or Location_ID.
    ''' </summary>
    Public Property Inventory_In_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Inventory_In_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Inventory_In_ID = value
        End Set
    End Property

    Public Property Serial_TX() As String
        Get
            Return Me.m_Serial_TX
        End Get
        Set(ByVal value As String)
            Me.m_Serial_TX = value
        End Set
    End Property

    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

End Class
