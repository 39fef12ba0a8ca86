' Describes one item line of a customer sales detail report in a single serializable object. It
' covers customer key, name and code; item key, SKU, name, style, size, color and unit;
' department, category and subcategory as both keys and names; store key and name; vendor name;
' quantity, extended price and cost; and sale key, POS sale number and date. Each key sits beside
' its display text as an independent field, and no property looks one up from the other. Every
' member is a plain get/set over a private field, so whatever a caller assigns is what the next
' read returns.
Imports System
Imports System.ComponentModel

''' <summary>
''' Marks the type for runtime serialization, which captures the private fields, so renaming or
''' removing one changes the stored form of this class.
''' </summary>
<Serializable()>
Public Class dtoV_CustomerSalesDetailReport

    Private m_Cust_ID As Nullable(Of System.Decimal)

    Private m_CustName As String

    ''' <summary>
    ''' Item_ID and Ref_Item_CD are two separate identifiers for the item, and neither is filled
    ''' from the other.
    ''' </summary>
    Private m_Item_ID As Nullable(Of System.Decimal)

    Private m_SKU_TX As String

    Private m_ExtPrice As Nullable(Of System.Decimal)

    ''' <summary>
    ''' Dept_ID, Category_ID and Sub_Category_ID are nullable keys, while Dept, Category and
    ''' SubCategory below carry their text; the class keeps no link between a key and its text.
    ''' </summary>
    Private m_Dept_ID As Nullable(Of System.Decimal)

    Private m_Category_ID As Nullable(Of System.Decimal)

    Private m_Sub_Category_ID As Nullable(Of System.Decimal)

    Private m_Dept As String

    Private m_Category As String

    Private m_SubCategory As String

    Private m_Store_ID As Nullable(Of System.Decimal)

    Private m_Vendor_Name_TX As String

    Private m_Style_TX As String

    Private m_Size_TX As String

    Private m_Name_TX As String

    ''' <summary>
    ''' Color_ID and ColorName are held independently, so a row can carry a key with no name or a
    ''' name with no key.
    ''' </summary>
    Private m_Color_ID As Nullable(Of System.Decimal)

    Private m_Mfg_ID As Nullable(Of System.Decimal)

    Private m_ColorName As String

    ''' <summary>
    ''' Quantity, ExtPrice and Cost_Nr are stored as given and nothing here multiplies or checks
    ''' them; Qty 2 with Cost_Nr 5 does not produce 10 anywhere in this class.
    ''' </summary>
    Private m_Qty As Nullable(Of System.Decimal)

    ''' <summary>
    ''' Custom is a free string with no fixed set of values.
    ''' </summary>
    Private m_Custom As String

    Private m_Cost_Nr As Nullable(Of System.Decimal)

    Private m_Ref_Item_CD As String

    ''' <summary>
    ''' Kept as text; this class applies no exclusion itself.
    ''' </summary>
    Private m_Exclude_From_Report_YN As String

    Private m_Unit_Name_TX As String

    ''' <summary>
    ''' Expr1 is a nullable decimal with no code in this class giving it meaning; its value is
    ''' whatever the caller loads.
    ''' </summary>
    Private m_Expr1 As Nullable(Of System.Decimal)

    ''' <summary>
    ''' storename is all lower case, unlike Store_ID. VB does not mind, but case-sensitive name
    ''' matching such as default reflection would.
    ''' </summary>
    Private m_storename As String

    ''' <summary>
    ''' Sale_DT is nullable, so a row without a sale date is allowed.
    ''' </summary>
    Private m_Sale_DT As Nullable(Of System.DateTime)

    Private m_Ref_Customer_CD As String

    Private m_Sale_ID As Nullable(Of System.Decimal)

    ''' <summary>
    ''' POS_SALE_NR is upper case here, while dtoV_CustomerPymt has POS_Sale_NR and
    ''' dtoV_CustomerPymtBalance has pos_sale_nr; code matching by exact name must allow for each
    ''' spelling.
    ''' </summary>
    Private m_POS_SALE_NR As Nullable(Of System.Decimal)

    Private m_DtoGUID As System.Guid

    Private m_IsInserted As System.Boolean

    Private m_HasChanges As System.Boolean

    Private m_IsDeleted As System.Boolean

    ''' <summary>
    ''' Runs only the Object constructor, so all fields start at their defaults and none is
    ''' computed.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set
            Me.m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As System.Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set
            Me.m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' HasChanges, IsInserted and IsDeleted are independent Booleans; no setter here sets or clears
    ''' any of them.
    ''' </summary>
    Public Property HasChanges() As System.Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set
            Me.m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As System.Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set
            Me.m_IsDeleted = value
        End Set
    End Property

    Public Property Cust_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Cust_ID
        End Get
        Set
            Me.m_Cust_ID = value
        End Set
    End Property

    Public Property CustName() As String
        Get
            Return Me.m_CustName
        End Get
        Set
            Me.m_CustName = value
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set
            Me.m_Item_ID = value
        End Set
    End Property

    Public Property SKU_TX() As String
        Get
            Return Me.m_SKU_TX
        End Get
        Set
            Me.m_SKU_TX = value
        End Set
    End Property

    Public Property ExtPrice() As Nullable(Of System.Decimal)
        Get
            Return Me.m_ExtPrice
        End Get
        Set
            Me.m_ExtPrice = value
        End Set
    End Property

    Public Property Dept_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Dept_ID
        End Get
        Set
            Me.m_Dept_ID = value
        End Set
    End Property

    Public Property Category_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Category_ID
        End Get
        Set
            Me.m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Sub_Category_ID
        End Get
        Set
            Me.m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Dept() As String
        Get
            Return Me.m_Dept
        End Get
        Set
            Me.m_Dept = value
        End Set
    End Property

    Public Property Category() As String
        Get
            Return Me.m_Category
        End Get
        Set
            Me.m_Category = value
        End Set
    End Property

    Public Property SubCategory() As String
        Get
            Return Me.m_SubCategory
        End Get
        Set
            Me.m_SubCategory = value
        End Set
    End Property

    Public Property Store_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Store_ID
        End Get
        Set
            Me.m_Store_ID = value
        End Set
    End Property

    Public Property Vendor_Name_TX() As String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set
            Me.m_Vendor_Name_TX = value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return Me.m_Style_TX
        End Get
        Set
            Me.m_Style_TX = value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return Me.m_Size_TX
        End Get
        Set
            Me.m_Size_TX = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set
            Me.m_Name_TX = value
        End Set
    End Property

    Public Property Color_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Color_ID
        End Get
        Set
            Me.m_Color_ID = value
        End Set
    End Property

    Public Property Mfg_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Mfg_ID
        End Get
        Set
            Me.m_Mfg_ID = value
        End Set
    End Property

    Public Property ColorName() As String
        Get
            Return Me.m_ColorName
        End Get
        Set
            Me.m_ColorName = value
        End Set
    End Property

    Public Property Qty() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Qty
        End Get
        Set
            Me.m_Qty = value
        End Set
    End Property

    Public Property Custom() As String
        Get
            Return Me.m_Custom
        End Get
        Set
            Me.m_Custom = value
        End Set
    End Property

    Public Property Cost_Nr() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Cost_Nr
        End Get
        Set
            Me.m_Cost_Nr = value
        End Set
    End Property

    Public Property Ref_Item_CD() As String
        Get
            Return Me.m_Ref_Item_CD
        End Get
        Set
            Me.m_Ref_Item_CD = value
        End Set
    End Property

    Public Property Exclude_From_Report_YN() As String
        Get
            Return Me.m_Exclude_From_Report_YN
        End Get
        Set
            Me.m_Exclude_From_Report_YN = value
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return Me.m_Unit_Name_TX
        End Get
        Set
            Me.m_Unit_Name_TX = value
        End Set
    End Property

    Public Property Expr1() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Expr1
        End Get
        Set
            Me.m_Expr1 = value
        End Set
    End Property

    ''' <summary>
    ''' Returns m_storename directly, which is Nothing until set.
    ''' </summary>
    Public Property storename() As String
        Get
            Return Me.m_storename
        End Get
        Set
            Me.m_storename = value
        End Set
    End Property

    Public Property Sale_DT() As Nullable(Of System.DateTime)
        Get
            Return Me.m_Sale_DT
        End Get
        Set
            Me.m_Sale_DT = value
        End Set
    End Property

    Public Property Ref_Customer_CD() As String
        Get
            Return Me.m_Ref_Customer_CD
        End Get
        Set
            Me.m_Ref_Customer_CD = value
        End Set
    End Property

    Public Property Sale_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Sale_ID
        End Get
        Set
            Me.m_Sale_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Last member; like the other nullable keys, it returns a value with HasValue False when never
    ''' set.
    ''' </summary>
    Public Property POS_SALE_NR() As Nullable(Of System.Decimal)
        Get
            Return Me.m_POS_SALE_NR
        End Get
        Set
            Me.m_POS_SALE_NR = value
        End Set
    End Property


End Class
