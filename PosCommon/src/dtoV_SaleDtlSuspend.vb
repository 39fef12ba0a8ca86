' Holds one sale detail line as a serializable bag of values that callers fill and read. Each
' public property reads and writes only its own private field, with no checks, conversion or side
' effects. Numeric and date values are nullable, so an absent value stays distinct from zero,
' while text values are plain strings that may be Nothing. The four bookkeeping members are never
' touched by the data setters, so callers keep them up to date themselves. No order of calls is
' required.
#Region " dtoV_SaleDtlSuspend "

''' <summary>
''' Formatter-based serialization copies the private m_ fields by name. Renaming, retyping or
''' removing one changes the serialized shape, and data written with the earlier shape may then fail
''' to load.
''' </summary>
<Serializable()> _
Public Class dtoV_SaleDtlSuspend

    ''' <summary>
    ''' IDs are Nullable(Of Decimal), and Nothing means no value was supplied. A test such as
    ''' Sale_Dtl_ID = 0 on Nothing yields Nothing, which an If treats as False, so check HasValue
    ''' first when the difference matters.
    ''' </summary>
    Private m_Sale_Dtl_ID As Nullable(Of Decimal)
    Private m_Sale_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Sku_TX As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Quantity, price and amount fields are stored independently, and nothing keeps Ext_Price_NR
    ''' in step with Qty_Sold_NR times Unit_Price_NR. For example, changing Qty_Sold_NR from 2 to 3
    ''' with Unit_Price_NR 4.50 leaves Ext_Price_NR at 9.00 until a caller assigns 13.50.
    ''' </summary>
    Private m_Qty_Sold_NR As Nullable(Of Decimal)
    Private m_Unit_Price_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' The _YN fields are free strings that no setter restricts, so readers must handle casing,
    ''' blanks and Nothing themselves.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Percent_NR As Nullable(Of Decimal)
    Private m_Scan_TX As String
    Private m_Ref_Sale_Dtl_CD As String
    Private m_ERRCRCT_YN As String
    Private m_Calc_Qty_Sold As Nullable(Of Decimal)
    ''' <summary>
    ''' Dates are Nullable(Of DateTime) and are stored by value exactly as assigned, including their
    ''' Kind. No time-zone conversion happens here.
    ''' </summary>
    Private m_Sale_Dtl_DT As Nullable(Of DateTime)
    Private m_POS_Sale_Dtl_ID As Nullable(Of Decimal)
    Private m_Old_Price_NR As Nullable(Of Decimal)
    Private m_Parent_POS_Sale_Dtl_ID As Nullable(Of Decimal)
    Private m_Return_ID As Nullable(Of Decimal)
    Private m_Modifiers_TX As String
    Private m_POS_Discountable_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Cost_NR As Nullable(Of Decimal)
    Private m_Reg_Sell_Price_NR As Nullable(Of Decimal)
    Private m_POS_Sale_NR As Nullable(Of Decimal)
    Private m_Dol_Sold_NR As Nullable(Of Decimal)
    Private m_Account_Tx As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Activ_YN As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Ext_Price_NR As Nullable(Of Decimal)
    Private m_Ref_Price_CD As String
    Private m_Trans_DT As Nullable(Of DateTime)
    Private m_Void_YN As String
    ''' <summary>
    ''' OriginalMod_DT is a separate field from Mod_DT, and setting one never changes the other, so
    ''' a caller that needs both must assign both.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' No constructor or data setter assigns these four bookkeeping fields, so a new instance
    ''' starts with all three flags False.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#Region "Property"

    ''' <summary>
    ''' Only stores and returns the value; nothing here generates an identifier, so each instance
    ''' holds whatever the caller last assigned.
    ''' </summary>
    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' The data setters below do not raise this flag. Assigning Qty_Sold_NR, for example, leaves
    ''' HasChanges unchanged, so code that edits values must set it explicitly.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted and IsDeleted are independent Booleans, and nothing stops both from being True at
    ''' once, so the code reading them decides which one wins.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

    Public Property Sale_Dtl_ID As Nullable(Of Decimal)
        Get
            Return m_Sale_Dtl_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Sale_Dtl_ID = value
        End Set
    End Property

    Public Property Sale_ID As Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Sale_ID = value
        End Set
    End Property

    Public Property Item_ID As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Public Property Sku_TX As String
        Get
            Return m_Sku_TX
        End Get
        Set(ByVal value As String)
            m_Sku_TX = value
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' VB nullable arithmetic carries Nothing through. Qty_Sold_NR of 2 times a Nothing
    ''' Unit_Price_NR gives Nothing, not 0, so totals built from these getters need
    ''' GetValueOrDefault or an explicit HasValue check.
    ''' </summary>
    Public Property Qty_Sold_NR As Nullable(Of Decimal)
        Get
            Return m_Qty_Sold_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Qty_Sold_NR = value
        End Set
    End Property

    Public Property Unit_Price_NR As Nullable(Of Decimal)
        Get
            Return m_Unit_Price_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Unit_Price_NR = value
        End Set
    End Property

    Public Property Tax_YN As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            m_Tax_YN = value
        End Set
    End Property

    Public Property Percent_NR As Nullable(Of Decimal)
        Get
            Return m_Percent_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Percent_NR = value
        End Set
    End Property

    Public Property Scan_TX As String
        Get
            Return m_Scan_TX
        End Get
        Set(ByVal value As String)
            m_Scan_TX = value
        End Set
    End Property

    Public Property Ref_Sale_Dtl_CD As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Sale_Dtl_CD = value
        End Set
    End Property

    Public Property ERRCRCT_YN As String
        Get
            Return m_ERRCRCT_YN
        End Get
        Set(ByVal value As String)
            m_ERRCRCT_YN = value
        End Set
    End Property

    Public Property Calc_Qty_Sold As Nullable(Of Decimal)
        Get
            Return m_Calc_Qty_Sold
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Calc_Qty_Sold = value
        End Set
    End Property

    Public Property Sale_Dtl_DT As Nullable(Of DateTime)
        Get
            Return m_Sale_Dtl_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Sale_Dtl_DT = value
        End Set
    End Property

    Public Property POS_Sale_Dtl_ID As Nullable(Of Decimal)
        Get
            Return m_POS_Sale_Dtl_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_POS_Sale_Dtl_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The Unit_Price_NR setter writes only its own field, so this value is not filled
    ''' automatically. To keep the earlier price, assign Old_Price_NR before overwriting
    ''' Unit_Price_NR.
    ''' </summary>
    Public Property Old_Price_NR As Nullable(Of Decimal)
        Get
            Return m_Old_Price_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Old_Price_NR = value
        End Set
    End Property

    ''' <summary>
    ''' This parent reference and POS_Sale_Dtl_ID are plain values with no link checked here. A line
    ''' can point at a parent that is not in the same collection, or at itself.
    ''' </summary>
    Public Property Parent_POS_Sale_Dtl_ID As Nullable(Of Decimal)
        Get
            Return m_Parent_POS_Sale_Dtl_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Parent_POS_Sale_Dtl_ID = value
        End Set
    End Property

    Public Property Return_ID As Nullable(Of Decimal)
        Get
            Return m_Return_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Return_ID = value
        End Set
    End Property

    Public Property Modifiers_TX As String
        Get
            Return m_Modifiers_TX
        End Get
        Set(ByVal value As String)
            m_Modifiers_TX = value
        End Set
    End Property

    Public Property POS_Discountable_YN As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal value As String)
            m_POS_Discountable_YN = value
        End Set
    End Property

    Public Property Food_Stamps_YN As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal value As String)
            m_Food_Stamps_YN = value
        End Set
    End Property

    Public Property Dept_ID As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property

    Public Property Category_ID As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category_ID As Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Cost_NR As Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Cost_NR = value
        End Set
    End Property

    Public Property Reg_Sell_Price_NR As Nullable(Of Decimal)
        Get
            Return m_Reg_Sell_Price_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Reg_Sell_Price_NR = value
        End Set
    End Property

    Public Property POS_Sale_NR As Nullable(Of Decimal)
        Get
            Return m_POS_Sale_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_POS_Sale_NR = value
        End Set
    End Property

    Public Property Dol_Sold_NR As Nullable(Of Decimal)
        Get
            Return m_Dol_Sold_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dol_Sold_NR = value
        End Set
    End Property

    Public Property Account_Tx As String
        Get
            Return m_Account_Tx
        End Get
        Set(ByVal value As String)
            m_Account_Tx = value
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Creat_DT As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Mod_DT As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Store_ID As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property Ext_Price_NR As Nullable(Of Decimal)
        Get
            Return m_Ext_Price_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ext_Price_NR = value
        End Set
    End Property

    Public Property Ref_Price_CD As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Price_CD = value
        End Set
    End Property

    Public Property Trans_DT As Nullable(Of DateTime)
        Get
            Return m_Trans_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Trans_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Changing Void_YN does not clear or zero any amount, so a line flagged here still reports its
    ''' Ext_Price_NR and Dol_Sold_NR to anything that reads them.
    ''' </summary>
    Public Property Void_YN As String
        Get
            Return m_Void_YN
        End Get
        Set(ByVal value As String)
            m_Void_YN = value
        End Set
    End Property

    Public Property OriginalMod_DT As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
#End Region
