' Holds one sale-detail line tagged with the key and name of the user who entered it. The line
' also carries the customer key and name, item SKU and name, extended price, quantity and cost,
' invoice number, date and key, sale date, department and category keys, and modifier text. All
' members are plain properties over private fields with no computed values, so anything like
' margin or totals is left to the consumer. The Serializable attribute means the private field
' names form the stored shape of an instance.
Imports System

<Serializable()>
Public Class dtoV_CustomerSalesBySalesPersonReport

    Private m_Cust_ID As Nullable(Of System.Decimal)

    Private m_CustName As String

    Private m_Sale_Dtl_ID As Nullable(Of System.Decimal)

    Private m_Sku_TX As String

    Private m_Name_TX As String

    ''' <summary>
    ''' ExtPrice, Qty and Cost_Nr are held separately, and the class never checks that ExtPrice
    ''' matches Qty times a unit price. For example, Qty 3 with ExtPrice 30 is stored exactly as
    ''' given.
    ''' </summary>
    Private m_ExtPrice As Nullable(Of System.Decimal)

    Private m_Qty As Nullable(Of System.Decimal)

    Private m_Cost_Nr As Nullable(Of System.Decimal)

    Private m_InvoiceNo_TX As String

    Private m_Invoice_DT As Nullable(Of System.DateTime)

    Private m_Invoice_ID As Nullable(Of System.Decimal)

    ''' <summary>
    ''' The entering user's key; Name further down is a separate string, not derived from this key.
    ''' </summary>
    Private m_EnteredBy_User_ID As Nullable(Of System.Decimal)

    ''' <summary>
    ''' Name sits beside Name_TX and CustName; the three are unrelated fields, so setting one leaves
    ''' the others unchanged.
    ''' </summary>
    Private m_Name As String

    Private m_Sale_DT As Nullable(Of System.DateTime)

    ''' <summary>
    ''' A free string; the class does not drop rows whose value marks them excluded, so any
    ''' filtering happens where rows are read or shown.
    ''' </summary>
    Private m_Exclude_From_Report_YN As String

    Private m_Dept_ID As Nullable(Of System.Decimal)

    Private m_Category_ID As Nullable(Of System.Decimal)

    ''' <summary>
    ''' Modifiers_TX holds text as given, with no parsing into parts.
    ''' </summary>
    Private m_Modifiers_TX As String

    Private m_DtoGUID As System.Guid

    Private m_IsInserted As System.Boolean

    Private m_HasChanges As System.Boolean

    Private m_IsDeleted As System.Boolean

    ''' <summary>
    ''' No field is set here, so a new row reports no Qty, no ExtPrice and no dates until they are
    ''' assigned.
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
    ''' No setter in this class touches HasChanges; it changes only when assigned directly.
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

    Public Property Sale_Dtl_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Sale_Dtl_ID
        End Get
        Set
            Me.m_Sale_Dtl_ID = value
        End Set
    End Property

    Public Property Sku_TX() As String
        Get
            Return Me.m_Sku_TX
        End Get
        Set
            Me.m_Sku_TX = value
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

    Public Property ExtPrice() As Nullable(Of System.Decimal)
        Get
            Return Me.m_ExtPrice
        End Get
        Set
            Me.m_ExtPrice = value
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

    Public Property Cost_Nr() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Cost_Nr
        End Get
        Set
            Me.m_Cost_Nr = value
        End Set
    End Property

    Public Property InvoiceNo_TX() As String
        Get
            Return Me.m_InvoiceNo_TX
        End Get
        Set
            Me.m_InvoiceNo_TX = value
        End Set
    End Property

    Public Property Invoice_DT() As Nullable(Of System.DateTime)
        Get
            Return Me.m_Invoice_DT
        End Get
        Set
            Me.m_Invoice_DT = value
        End Set
    End Property

    Public Property Invoice_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Invoice_ID
        End Get
        Set
            Me.m_Invoice_ID = value
        End Set
    End Property

    Public Property EnteredBy_User_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_EnteredBy_User_ID
        End Get
        Set
            Me.m_EnteredBy_User_ID = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me.m_Name
        End Get
        Set
            Me.m_Name = value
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

    Public Property Exclude_From_Report_YN() As String
        Get
            Return Me.m_Exclude_From_Report_YN
        End Get
        Set
            Me.m_Exclude_From_Report_YN = value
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

    ''' <summary>
    ''' The final property; like the others, it has no null check, so Nothing is stored and returned
    ''' unchanged.
    ''' </summary>
    Public Property Modifiers_TX() As String
        Get
            Return Me.m_Modifiers_TX
        End Get
        Set
            Me.m_Modifiers_TX = value
        End Set
    End Property


End Class
