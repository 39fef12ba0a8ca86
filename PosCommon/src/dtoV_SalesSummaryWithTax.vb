' Holds one summary row of sales split into taxable and non-taxable amounts, with tax, store,
' register and account-set details, in a serializable property bag. Each property is a plain
' pass-through to its private field. No amount is computed or checked here, so the filler is
' responsible for how ExtPrice, TaxableSales, NonTaxableSales and Tax_NR relate. Numbers and dates
' are nullable, and the bookkeeping members are set only by callers.
#Region " dtoV_SalesSummaryWithTax "

<Serializable()> _
Public Class dtoV_SalesSummaryWithTax

    ''' <summary>
    ''' ExtPrice, TaxableSales and NonTaxableSales are stored separately, and nothing checks that
    ''' the two parts add up to the whole. TaxableSales 60 and NonTaxableSales 40 with ExtPrice 90
    ''' is accepted as given.
    ''' </summary>
    Private m_ExtPrice As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Dept As String
    Private m_Category As String
    Private m_SubCategory As String
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Sale_DT is stored by value as assigned, including its Kind, and may be Nothing.
    ''' </summary>
    Private m_Sale_DT As Nullable(Of DateTime)
    Private m_StoreName As String
    ''' <summary>
    ''' Tax_YN has no link to the amount fields. A row marked as not taxed can still hold a non-zero
    ''' TaxableSales or Tax_NR.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_TaxableSales As Nullable(Of Decimal)
    Private m_NonTaxableSales As Nullable(Of Decimal)
    ''' <summary>
    ''' Tax_NR is stored as given and is not computed from TaxableSales.
    ''' </summary>
    Private m_Tax_NR As Nullable(Of Decimal)
    Private m_Reg_Num_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Account_Set_ID and Account_Set_Name_TX are independent, so changing the ID leaves the name
    ''' unchanged.
    ''' </summary>
    Private m_Account_Set_ID As Nullable(Of Decimal)
    Private m_Account_Set_Name_TX As String
    ''' <summary>
    ''' The bookkeeping fields get no assigned values here, so all three flags start False and
    ''' DtoGUID holds only what a caller gives it.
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

    Public Property ExtPrice As Nullable(Of Decimal)
        Get
            Return m_ExtPrice
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_ExtPrice = value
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

    Public Property Sale_DT As Nullable(Of DateTime)
        Get
            Return m_Sale_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Sale_DT = value
        End Set
    End Property

    Public Property StoreName As String
        Get
            Return m_StoreName
        End Get
        Set(ByVal value As String)
            m_StoreName = value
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

    ''' <summary>
    ''' Combining these amounts in VB propagates Nothing: TaxableSales 100 plus a Nothing Tax_NR
    ''' gives Nothing, not 100, so totals need GetValueOrDefault or a HasValue check.
    ''' </summary>
    Public Property TaxableSales As Nullable(Of Decimal)
        Get
            Return m_TaxableSales
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_TaxableSales = value
        End Set
    End Property

    Public Property NonTaxableSales As Nullable(Of Decimal)
        Get
            Return m_NonTaxableSales
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_NonTaxableSales = value
        End Set
    End Property

    Public Property Tax_NR As Nullable(Of Decimal)
        Get
            Return m_Tax_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Tax_NR = value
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

    Public Property Account_Set_ID As Nullable(Of Decimal)
        Get
            Return m_Account_Set_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Account_Set_ID = value
        End Set
    End Property

    Public Property Account_Set_Name_TX As String
        Get
            Return m_Account_Set_Name_TX
        End Get
        Set(ByVal value As String)
            m_Account_Set_Name_TX = value
        End Set
    End Property

End Class
#End Region
