' Holds one item-level sale row in a serializable property bag, carrying descriptive text
' (department, category, vendor, color, customer group names) next to the matching numeric IDs.
' Every property passes straight through to its own private field. Nothing looks up a name from an
' ID, so a name and its ID agree only if whoever fills the row sets both. Numbers and dates are
' nullable, text may be Nothing, and the four bookkeeping members are set only by callers.
#Region " dtoV_Sales "

''' <summary>
''' Formatter serialization writes the private fields by name, so renaming or removing an m_ field
''' breaks reading data that was saved with the old field set.
''' </summary>
<Serializable()> _
Public Class dtoV_Sales

    Private m_Item_ID As Nullable(Of Decimal)
    Private m_SKU_TX As String
    ''' <summary>
    ''' ExtPrice is stored, not computed. Qty of 3 with Reg_Sell_Price_NR of 2.00 does not make
    ''' ExtPrice 6.00 unless a caller assigns that value.
    ''' </summary>
    Private m_ExtPrice As Nullable(Of Decimal)
    Private m_Reg_Sell_Price_NR As Nullable(Of Decimal)
    Private m_Tax_YN As String
    ''' <summary>
    ''' Each ID and its text (Dept_ID with Dept, Category_ID with Category, Sub_Category_ID with
    ''' SubCategory) lives in separate fields. Changing Dept_ID from 4 to 7 leaves Dept holding the
    ''' old text.
    ''' </summary>
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Account_Tx As String
    Private m_Dept As String
    Private m_Category As String
    Private m_SubCategory As String
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Void_YN and exclude_from_report_yn are plain strings, and no filtering happens here. A row
    ''' with either one set is still a complete row, so anything summing ExtPrice or Qty must check
    ''' them itself.
    ''' </summary>
    Private m_Void_YN As String
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Unit_Name_TX As String
    Private m_Name_TX As String
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_ColorName As String
    ''' <summary>
    ''' Qty and Inventory_Qty_NR are independent; assigning one never adjusts the other.
    ''' </summary>
    Private m_Qty As Nullable(Of Decimal)
    ''' <summary>
    ''' Sale_DT and Sale_Dtl_DT are held separately and neither one defaults from the other, so a
    ''' row may carry one and leave the other Nothing.
    ''' </summary>
    Private m_Sale_DT As Nullable(Of DateTime)
    Private m_Custom As String
    Private m_Cost_Nr As Nullable(Of Decimal)
    Private m_Ref_Item_CD As String
    Private m_exclude_from_report_yn As String
    Private m_Sale_Dtl_DT As Nullable(Of DateTime)
    Private m_Inventory_Qty_NR As Nullable(Of Decimal)
    Private m_Reg_Num_NR As Nullable(Of Decimal)
    Private m_Ref_Cust_Group_ID As Nullable(Of Decimal)
    Private m_Cust_Group_Name_TX As String
    ''' <summary>
    ''' Summing Lines across rows gives Nothing if any row holds Nothing, because VB lifts addition
    ''' over nullables: 3 + Nothing = Nothing. Use GetValueOrDefault to count that row as 0.
    ''' </summary>
    Private m_Lines As Nullable(Of Decimal)
    Private m_Modifiers_TX As String
    ''' <summary>
    ''' None of the bookkeeping fields is assigned here, so a new row starts with IsInserted,
    ''' HasChanges and IsDeleted all False.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#Region "Property"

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
    ''' Setting any data property leaves this flag as it was, so callers that change values must
    ''' raise it themselves.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Item_ID, SKU_TX and Ref_Item_CD are stored separately, and no cross-check ties them to the
    ''' same item.
    ''' </summary>
    Public Property Item_ID As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Public Property SKU_TX As String
        Get
            Return m_SKU_TX
        End Get
        Set(ByVal value As String)
            m_SKU_TX = value
        End Set
    End Property

    Public Property ExtPrice As Nullable(Of Decimal)
        Get
            Return m_ExtPrice
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_ExtPrice = value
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

    Public Property Tax_YN As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            m_Tax_YN = value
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

    Public Property Account_Tx As String
        Get
            Return m_Account_Tx
        End Get
        Set(ByVal value As String)
            m_Account_Tx = value
        End Set
    End Property

    Public Property Dept As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            m_Dept = value
        End Set
    End Property

    Public Property Category As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            m_Category = value
        End Set
    End Property

    Public Property SubCategory As String
        Get
            Return m_SubCategory
        End Get
        Set(ByVal value As String)
            m_SubCategory = value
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

    Public Property Void_YN As String
        Get
            Return m_Void_YN
        End Get
        Set(ByVal value As String)
            m_Void_YN = value
        End Set
    End Property

    Public Property Vendor_ID As Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    Public Property Vendor_Name_TX As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    Public Property Style_TX As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            m_Style_TX = value
        End Set
    End Property

    Public Property Size_TX As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            m_Size_TX = value
        End Set
    End Property

    Public Property Unit_Name_TX As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            m_Unit_Name_TX = value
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

    Public Property Color_ID As Nullable(Of Decimal)
        Get
            Return m_Color_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Color_ID = value
        End Set
    End Property

    Public Property Mfg_ID As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Mfg_ID = value
        End Set
    End Property

    Public Property ColorName As String
        Get
            Return m_ColorName
        End Get
        Set(ByVal value As String)
            m_ColorName = value
        End Set
    End Property

    Public Property Qty As Nullable(Of Decimal)
        Get
            Return m_Qty
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Qty = value
        End Set
    End Property

    Public Property Sale_DT As Nullable(Of DateTime)
        Get
            Return m_Sale_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Sale_DT = value
        End Set
    End Property

    Public Property Custom As String
        Get
            Return m_Custom
        End Get
        Set(ByVal value As String)
            m_Custom = value
        End Set
    End Property

    ''' <summary>
    ''' This property is spelled Cost_Nr, while the sale detail class uses Cost_NR. VB source
    ''' ignores case, but reflection name lookups are case-sensitive by default, so any mapping by
    ''' property name must match this exact spelling.
    ''' </summary>
    Public Property Cost_Nr As Nullable(Of Decimal)
        Get
            Return m_Cost_Nr
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Cost_Nr = value
        End Set
    End Property

    Public Property Ref_Item_CD As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Item_CD = value
        End Set
    End Property

    Public Property exclude_from_report_yn As String
        Get
            Return m_exclude_from_report_yn
        End Get
        Set(ByVal value As String)
            m_exclude_from_report_yn = value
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

    Public Property Inventory_Qty_NR As Nullable(Of Decimal)
        Get
            Return m_Inventory_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Inventory_Qty_NR = value
        End Set
    End Property

    Public Property Reg_Num_NR As Nullable(Of Decimal)
        Get
            Return m_Reg_Num_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Reg_Num_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Ref_Cust_Group_ID and Cust_Group_Name_TX are independent fields, and changing the ID does
    ''' not refresh the name.
    ''' </summary>
    Public Property Ref_Cust_Group_ID As Nullable(Of Decimal)
        Get
            Return m_Ref_Cust_Group_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ref_Cust_Group_ID = value
        End Set
    End Property

    Public Property Cust_Group_Name_TX As String
        Get
            Return m_Cust_Group_Name_TX
        End Get
        Set(ByVal value As String)
            m_Cust_Group_Name_TX = value
        End Set
    End Property

    Public Property Lines As Nullable(Of Decimal)
        Get
            Return m_Lines
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Lines = value
        End Set
    End Property

    ''' <summary>
    ''' The whole value is held as one string, and no parsing or splitting happens here.
    ''' </summary>
    Public Property Modifiers_TX As String
        Get
            Return m_Modifiers_TX
        End Get
        Set(ByVal value As String)
            m_Modifiers_TX = value
        End Set
    End Property

End Class
#End Region
