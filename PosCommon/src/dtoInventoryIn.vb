' Holds one inventory-in record as serializable private fields with pass-through properties;
' nothing in the class computes, validates or links values. Two quantities, Qty_NR and
' Qty_Available_NR, are kept side by side. Several nullable source-detail identifiers sit
' together, and any number of them may be set at once, since no rule among them is enforced. Dates
' use nullable DateTime, so an unset date is Nothing rather than DateTime.MinValue. DtoGUID,
' IsInserted, HasChanges and IsDeleted are stored only, and callers maintain them.
Imports System
Imports System.Data.SqlClient

<Serializable> Public Class dtoInventoryIn

    ''' <summary>
    ''' Nothing until assigned; .Value on an unset identifier throws InvalidOperationException.
    ''' </summary>
    Private m_Inventory_In_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Inventory_Receive_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Independent of Qty_NR. Lowering one does not change the other, and nothing stops it
    ''' exceeding Qty_NR, for example Qty_NR 5 with Qty_Available_NR 8.
    ''' </summary>
    Private m_Qty_Available_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Multiplies with a quantity as a lifted nullable decimal: 4 * 1.25 gives 5.00, but Nothing *
    ''' 1.25 gives Nothing.
    ''' </summary>
    Private m_Cost_NR As System.Nullable(Of Decimal)
    Private m_Location_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Separate from Creat_DT; the class never fills one from the other.
    ''' </summary>
    Private m_Inventory_In_DT As System.Nullable(Of DateTime)
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' These detail identifiers each default to Nothing, and no member records which one applies.
    ''' To find the set ones, a caller has to test HasValue on each, as well as on
    ''' Inventory_Receive_Dtl_ID.
    ''' </summary>
    Private m_Transfer_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Inventory_Count_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Inventory_Adjust_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Mfg_Order_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Lot_Dtl_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Product_Exp_DT, Discount_DT and Last_Sellable_DT follow no ordering here, so Discount_DT may
    ''' be later than Product_Exp_DT. Comparing two of them when either is Nothing yields Nothing,
    ''' and an If on that result takes the Else branch.
    ''' </summary>
    Private m_Product_Exp_DT As System.Nullable(Of DateTime)
    Private m_Discount_DT As System.Nullable(Of DateTime)
    Private m_Last_Sellable_DT As System.Nullable(Of DateTime)
    Private m_Serial_TX As String
    Private m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Not assigned inside the class, so a new instance holds the default Guid until a caller sets
    ''' one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' These flags start as False and change only through their own setters.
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
    ''' Not derived from Inventory_In_ID, so a record that already holds an ID can still report
    ''' False.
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
    ''' No data setter touches this flag, so editing Cost_NR leaves it False unless the caller
    ''' assigns True.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of Activ_YN: setting it alters neither that string nor any data field.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Accepts Nothing to clear the identifier; an Integer such as 12 widens implicitly to 12D.
    ''' </summary>
    Public Property Inventory_In_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Inventory_In_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Inventory_In_ID = value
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

    Public Property Inventory_Receive_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Inventory_Receive_Dtl_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Inventory_Receive_Dtl_ID = value
        End Set
    End Property

    Public Property Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Qty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Qty_NR = value
        End Set
    End Property

    ''' <summary>
    ''' The setter has no range check, so negative values such as -1 are stored as given.
    ''' </summary>
    Public Property Qty_Available_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Qty_Available_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Qty_Available_NR = value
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

    Public Property Inventory_In_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_Inventory_In_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_Inventory_In_DT = value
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

    Public Property Transfer_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Transfer_Dtl_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Transfer_Dtl_ID = value
        End Set
    End Property

    Public Property Inventory_Count_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Inventory_Count_Dtl_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Inventory_Count_Dtl_ID = value
        End Set
    End Property

    Public Property Inventory_Adjust_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Inventory_Adjust_Dtl_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Inventory_Adjust_Dtl_ID = value
        End Set
    End Property

    Public Property Mfg_Order_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Mfg_Order_Dtl_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Mfg_Order_Dtl_ID = value
        End Set
    End Property

    Public Property Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Sale_Dtl_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Sale_Dtl_ID = value
        End Set
    End Property

    Public Property Lot_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Lot_Dtl_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Lot_Dtl_ID = value
        End Set
    End Property

    Public Property Product_Exp_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_Product_Exp_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_Product_Exp_DT = value
        End Set
    End Property

    Public Property Discount_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_Discount_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_Discount_DT = value
        End Set
    End Property

    Public Property Last_Sellable_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_Last_Sellable_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_Last_Sellable_DT = value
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

    ''' <summary>
    ''' Assigning Mod_DT leaves this value untouched; the two are set separately by callers.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

End Class
