''' <summary>
''' Holds one flat record of forty-four data values, mostly nullable decimals, nullable dates and
''' strings, along with the four bookkeeping values DtoGUID, IsInserted, HasChanges and IsDeleted.
''' Each property is a direct pass-through to its private field, so nothing is validated or derived.
''' No data setter updates HasChanges, so changing Qty_NR leaves the flag as it was unless the
''' caller sets it. The Serializable attribute lets .NET serialization copy every private field,
''' including the flags.
''' </summary>
<Serializable()> Public Class dtoV_InvoicePickSheetReport

    ''' <summary>
    ''' Every Nullable(Of Decimal) field starts as Nothing. Reading Value before one is assigned
    ''' throws InvalidOperationException, so readers should test HasValue or call GetValueOrDefault,
    ''' which returns 0.
    ''' </summary>
    Private m_Invoice_Dtl_ID As Nullable(Of Decimal)
    Private m_Invoice_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_Location_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' A Nullable(Of DateTime) keeps an absent date as Nothing rather than DateTime.MinValue, and
    ''' no field here is given a default date.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' String fields start as Nothing, and the setters do not trim them, validate them or limit
    ''' their length.
    ''' </summary>
    Private m_Creat_BY As String
    ''' <summary>
    ''' Mod_DT and OriginalMod_DT are separate fields. Setting Mod_DT never copies to or changes
    ''' OriginalMod_DT, so code that compares the two must assign each itself.
    ''' </summary>
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Stored as free text: the setter accepts any string, so no fixed set of values is enforced
    ''' here.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    ''' <summary>
    ''' ItemNum is text held beside the numeric Item_ID. The class does not derive either from the
    ''' other or check that they match.
    ''' </summary>
    Private m_ItemNum As String
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' SourceLocation and Source_Warehouse are text fields separate from Source_Warehouse_ID and
    ''' Location_ID, and the class keeps no link between a name and its id.
    ''' </summary>
    Private m_SourceLocation As String
    Private m_Source_Warehouse_ID As Nullable(Of Decimal)
    Private m_Source_Location_Order_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Qty_Available_Nr, Qty_NR and order_qty_nr are independent, and no property derives one from
    ''' another. Visual Basic lifted arithmetic yields Nothing if either side is Nothing:
    ''' Qty_Available_Nr 10 minus Qty_NR 4 gives 6, but 10 minus Nothing gives Nothing, not 10.
    ''' </summary>
    Private m_Qty_Available_Nr As Nullable(Of Decimal)
    Private m_Category_Name_TX As String
    Private m_Dept_Name_TX As String
    ''' <summary>
    ''' Category_ID, Dept_ID and Sub_Category_ID sit beside their name fields, with no check that a
    ''' name matches its id or that all three are set together.
    ''' </summary>
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_SubCategory_Name_Tx As String
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Sell_Price_Nr, Special_Price_NR and Cost_NR are stored side by side. The class does not pick
    ''' one, compare them or compute anything from them.
    ''' </summary>
    Private m_Sell_Price_Nr As Nullable(Of Decimal)
    ''' <summary>
    ''' Exp_DT, Discount_DT and Last_Sellable_DT are not checked against each other, so any order is
    ''' accepted, including all three being Nothing.
    ''' </summary>
    Private m_Exp_DT As Nullable(Of DateTime)
    Private m_Discount_DT As Nullable(Of DateTime)
    Private m_Last_Sellable_DT As Nullable(Of DateTime)
    Private m_Source_Warehouse As String
    Private m_Cost_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' The lowercase name is kept as declared. Visual Basic identifiers are case-insensitive, so
    ''' code spelling it Order_Qty_NR still binds to this member.
    ''' </summary>
    Private m_order_qty_nr As Nullable(Of Decimal)
    Private m_Special_Price_NR As Nullable(Of Decimal)
    Private m_Ordered_NR As Nullable(Of Decimal)
    Private m_Last_Received_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Current_Min_Order_Qty_NR and Order_Multiple_NR are not applied to any quantity here, and the
    ''' setters enforce no rounding or minimum.
    ''' </summary>
    Private m_Current_Min_Order_Qty_NR As Nullable(Of Decimal)
    Private m_Order_Multiple_NR As Nullable(Of Decimal)
    Private m_Skid_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' InvoiceNo_TX is text, separate from the numeric Invoice_ID, and the class does not derive
    ''' one from the other.
    ''' </summary>
    Private m_InvoiceNo_TX As String
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Nothing in the class generates this value; a caller must assign it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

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

    ''' <summary>
    ''' IsDeleted and IsInserted are independent flags with no check between them, so both can be
    ''' True at once if a caller sets them that way.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without an access modifier, so this and the data properties below are Public,
    ''' matching the explicitly Public tracking properties.
    ''' </summary>
    Property Invoice_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Invoice_Dtl_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Invoice_Dtl_ID = value
        End Set
    End Property

    Property Invoice_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Invoice_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Invoice_ID = value
        End Set
    End Property

    Property Item_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the value as given, so negative or fractional quantities are accepted; no
    ''' range check applies.
    ''' </summary>
    Property Qty_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Qty_NR = value
        End Set
    End Property

    Property Location_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Location_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Location_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Creat_DT and Creat_BY are plain values, and the class never stamps them with the current
    ''' time or user.
    ''' </summary>
    Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_Creat_DT = value
        End Set
    End Property

    Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal value As String)
            Me.m_Creat_BY = value
        End Set
    End Property

    Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_Mod_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Likewise never stamped automatically. Assigning Nothing clears it.
    ''' </summary>
    Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal value As String)
            Me.m_Mod_BY = value
        End Set
    End Property

    Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal value As String)
            Me.m_Activ_YN = value
        End Set
    End Property

    Property Style_TX() As String
        Get
            Return Me.m_Style_TX
        End Get
        Set(ByVal value As String)
            Me.m_Style_TX = value
        End Set
    End Property

    Property Size_TX() As String
        Get
            Return Me.m_Size_TX
        End Get
        Set(ByVal value As String)
            Me.m_Size_TX = value
        End Set
    End Property

    Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Mfg_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Mfg_ID = value
        End Set
    End Property

    Property Color_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Color_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Color_ID = value
        End Set
    End Property

    Property Vendor_Name_TX() As String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Vendor_Name_TX = value
        End Set
    End Property

    Property Color_Name_TX() As String
        Get
            Return Me.m_Color_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Color_Name_TX = value
        End Set
    End Property

    Property ItemNum() As String
        Get
            Return Me.m_ItemNum
        End Get
        Set(ByVal value As String)
            Me.m_ItemNum = value
        End Set
    End Property

    Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            Return Me.m_Ref_Unit_CD
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Ref_Unit_CD = value
        End Set
    End Property

    Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Name_TX = value
        End Set
    End Property

    Property SourceLocation() As String
        Get
            Return Me.m_SourceLocation
        End Get
        Set(ByVal value As String)
            Me.m_SourceLocation = value
        End Set
    End Property

    Property Source_Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Source_Warehouse_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Source_Warehouse_ID = value
        End Set
    End Property

    Property Source_Location_Order_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Source_Location_Order_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Source_Location_Order_NR = value
        End Set
    End Property

    Property Qty_Available_Nr() As Nullable(Of Decimal)
        Get
            Return Me.m_Qty_Available_Nr
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Qty_Available_Nr = value
        End Set
    End Property

    Property Category_Name_TX() As String
        Get
            Return Me.m_Category_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Category_Name_TX = value
        End Set
    End Property

    Property Dept_Name_TX() As String
        Get
            Return Me.m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Dept_Name_TX = value
        End Set
    End Property

    Property Category_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Category_ID = value
        End Set
    End Property

    Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Dept_ID = value
        End Set
    End Property

    Property SubCategory_Name_Tx() As String
        Get
            Return Me.m_SubCategory_Name_Tx
        End Get
        Set(ByVal value As String)
            Me.m_SubCategory_Name_Tx = value
        End Set
    End Property

    Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Sub_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Sub_Category_ID = value
        End Set
    End Property

    Property Sell_Price_Nr() As Nullable(Of Decimal)
        Get
            Return Me.m_Sell_Price_Nr
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Sell_Price_Nr = value
        End Set
    End Property

    Property Exp_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_Exp_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_Exp_DT = value
        End Set
    End Property

    Property Discount_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_Discount_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_Discount_DT = value
        End Set
    End Property

    Property Last_Sellable_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_Last_Sellable_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_Last_Sellable_DT = value
        End Set
    End Property

    Property Source_Warehouse() As String
        Get
            Return Me.m_Source_Warehouse
        End Get
        Set(ByVal value As String)
            Me.m_Source_Warehouse = value
        End Set
    End Property

    Property Cost_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Cost_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Cost_NR = value
        End Set
    End Property

    Property order_qty_nr() As Nullable(Of Decimal)
        Get
            Return Me.m_order_qty_nr
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_order_qty_nr = value
        End Set
    End Property

    Property Special_Price_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Special_Price_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Special_Price_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Ordered_NR and order_qty_nr are separate fields, and neither setter updates the other.
    ''' </summary>
    Property Ordered_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Ordered_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Ordered_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of the other dates, so a value earlier than Creat_DT is accepted as readily as a
    ''' later one.
    ''' </summary>
    Property Last_Received_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_Last_Received_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_Last_Received_DT = value
        End Set
    End Property

    Property Current_Min_Order_Qty_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Current_Min_Order_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Current_Min_Order_Qty_NR = value
        End Set
    End Property

    Property Order_Multiple_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Order_Multiple_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Order_Multiple_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Skid_NR is a Decimal, so fractional values are kept exactly as given, with no rounding to
    ''' whole numbers.
    ''' </summary>
    Property Skid_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Skid_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Skid_NR = value
        End Set
    End Property

    Property InvoiceNo_TX() As String
        Get
            Return Me.m_InvoiceNo_TX
        End Get
        Set(ByVal value As String)
            Me.m_InvoiceNo_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Visual Basic comparisons of nullable dates are lifted: OriginalMod_DT = Mod_DT yields
    ''' Nothing when either is Nothing, and an If treats that as False rather than as a match.
    ''' </summary>
    Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

End Class
