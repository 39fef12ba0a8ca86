''' <summary>
''' Holds one row with three amounts (Dol_Sold_Nr, TaxableSales, NonTaxableSales) and the keys
''' Dept_ID, Dept, Sale_DT, Store_ID, Reg_Num_NR and Users_UserID, plus the shared bookkeeping
''' flags. Every property just stores and returns its field, so no totals are computed or checked
''' here.
''' </summary>
<Serializable>
Public Class dtoV_DeptSalesTotal
    ''' <summary>
    ''' The three amounts are independent. With Dol_Sold_Nr = 100, TaxableSales = 60 and
    ''' NonTaxableSales = 30, the object silently accepts the gap of 10, so any consistency check
    ''' belongs to the caller.
    ''' </summary>
    Private m_Dol_Sold_Nr As Nullable(Of Decimal)
    ''' <summary>
    ''' If either split is Nothing, TaxableSales + NonTaxableSales is Nothing in VB, so sum with
    ''' GetValueOrDefault() when one side may be unset.
    ''' </summary>
    Private m_NonTaxableSales As Nullable(Of Decimal)
    Private m_TaxableSales As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Here the department name property is Dept, not Dept_Name_TX as in dtoV_Dashboard and
    ''' dtoV_DeadStockReport, so code mapping rows between these records must translate the name.
    ''' </summary>
    Private m_Dept As String
    Private m_Sale_DT As Nullable(Of DateTime)
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Reg_Num_NR and Users_UserID are nullable Decimals, so a row may lack either key, and
    ''' filtering by them must test HasValue first.
    ''' </summary>
    Private m_Reg_Num_NR As Nullable(Of Decimal)
    Private m_Users_UserID As Nullable(Of Decimal)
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
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Public Property Dol_Sold_Nr() As Nullable(Of Decimal)
        Get
            Return m_Dol_Sold_Nr
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dol_Sold_Nr = value
        End Set
    End Property
    Public Property NonTaxableSales() As Nullable(Of Decimal)
        Get
            Return m_NonTaxableSales
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_NonTaxableSales = value
        End Set
    End Property
    Public Property TaxableSales() As Nullable(Of Decimal)
        Get
            Return m_TaxableSales
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_TaxableSales = value
        End Set
    End Property
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            m_Dept = value
        End Set
    End Property
    Public Property Sale_DT() As Nullable(Of DateTime)
        Get
            Return m_Sale_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Sale_DT = value
        End Set
    End Property
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property
    Public Property Reg_Num_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_Num_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Reg_Num_NR = value
        End Set
    End Property
    Public Property Users_UserID() As Nullable(Of Decimal)
        Get
            Return m_Users_UserID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Users_UserID = value
        End Set
    End Property
End Class
