' Carries one sale-detail row tagged with a transaction ID and name plus a department ID and name,
' in a serializable property bag. Every property reads and writes only its own field, with no
' validation. Any breakdown by transaction or department, and any totals, are built by the code
' that consumes these rows. Numbers and dates are nullable, and the four bookkeeping members are
' maintained only by callers.
#Region " dtoV_SalesByTransTypeReport "

<Serializable()> _
Public Class dtoV_SalesByTransTypeReport

    ''' <summary>
    ''' Trans_ID and Trans_Name_TX are separate values, and setting one never looks up or refreshes
    ''' the other.
    ''' </summary>
    Private m_Trans_ID As Nullable(Of Decimal)
    Private m_Trans_Name_TX As String
    ''' <summary>
    ''' Dept_Name_TX and Dept_ID are likewise unlinked, so a row can carry a name that does not
    ''' match its ID.
    ''' </summary>
    Private m_Dept_Name_TX As String
    Private m_Dol_Sold_NR As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Sale_Dtl_DT As Nullable(Of DateTime)
    Private m_Sale_ID As Nullable(Of Decimal)
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Ref_Sale_Dtl_CD As String
    ''' <summary>
    ''' Summing Qty_Sold_NR over rows holding 2, 1 and Nothing gives Nothing under VB nullable
    ''' addition. Using GetValueOrDefault on each row gives 3 instead.
    ''' </summary>
    Private m_Qty_Sold_NR As Nullable(Of Decimal)
    Private m_Ext_Price_NR As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' No code here assigns these bookkeeping fields, so a new instance has all three flags False
    ''' until a caller changes them.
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
    ''' The data setters do not raise this flag, so edits are tracked only if the editing code sets
    ''' HasChanges explicitly.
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

    Public Property Trans_ID As Nullable(Of Decimal)
        Get
            Return m_Trans_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Trans_ID = value
        End Set
    End Property

    Public Property Trans_Name_TX As String
        Get
            Return m_Trans_Name_TX
        End Get
        Set(ByVal value As String)
            m_Trans_Name_TX = value
        End Set
    End Property

    Public Property Dept_Name_TX As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            m_Dept_Name_TX = value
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

    Public Property Store_ID As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Store_ID = value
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

End Class
#End Region
