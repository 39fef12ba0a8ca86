' Carries one sale-detail row keyed by a free-text customer field, in a serializable property bag.
' Each property passes straight to its private field. No totals are computed here, so any grouping
' or summing of Dol_Sold_NR, Qty_Sold_NR and Ext_Price_NR happens in the code that reads these
' rows. Numbers and dates are nullable, and the bookkeeping members are set only by callers.
#Region " dtoV_SalesByCustomerInfoReport "

<Serializable()> _
Public Class dtoV_SalesByCustomerInfoReport

    ''' <summary>
    ''' Cust_Info_TX is one free string. Two rows agree on it only if the strings compare equal, so
    ''' differences in spacing or case keep them apart unless the reader normalizes the text.
    ''' </summary>
    Private m_Cust_Info_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Dol_Sold_NR and Ext_Price_NR are both stored exactly as assigned, and no relation between
    ''' them is enforced.
    ''' </summary>
    Private m_Dol_Sold_NR As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Sale_Dtl_DT As Nullable(Of DateTime)
    Private m_Sale_ID As Nullable(Of Decimal)
    Private m_Ref_Sale_Dtl_CD As String
    Private m_Qty_Sold_NR As Nullable(Of Decimal)
    Private m_Ext_Price_NR As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The code value is held as text, and its content is not checked.
    ''' </summary>
    Private m_Weight_Status_CD As String
    ''' <summary>
    ''' No constructor or setter assigns the bookkeeping fields, so new instances start with all
    ''' three flags False.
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

    Public Property Cust_Info_TX As String
        Get
            Return m_Cust_Info_TX
        End Get
        Set(ByVal value As String)
            m_Cust_Info_TX = value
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

    Public Property Dol_Sold_NR As Nullable(Of Decimal)
        Get
            Return m_Dol_Sold_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dol_Sold_NR = value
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

    Public Property Sale_Dtl_DT As Nullable(Of DateTime)
        Get
            Return m_Sale_Dtl_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Sale_Dtl_DT = value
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

    Public Property Ref_Sale_Dtl_CD As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Sale_Dtl_CD = value
        End Set
    End Property

    Public Property Qty_Sold_NR As Nullable(Of Decimal)
        Get
            Return m_Qty_Sold_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Qty_Sold_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Adding Ext_Price_NR values where one is Nothing yields Nothing: 12.50 + Nothing = Nothing.
    ''' Use GetValueOrDefault to treat the missing value as 0.
    ''' </summary>
    Public Property Ext_Price_NR As Nullable(Of Decimal)
        Get
            Return m_Ext_Price_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ext_Price_NR = value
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

    Public Property Weight_Status_CD As String
        Get
            Return m_Weight_Status_CD
        End Get
        Set(ByVal value As String)
            m_Weight_Status_CD = value
        End Set
    End Property

End Class
#End Region
