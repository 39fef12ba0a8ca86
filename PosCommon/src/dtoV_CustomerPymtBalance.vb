' Holds one line of a customer's payment or balance history. It carries sale, payment and invoice
' keys, an amount with its payment type and code, dates, register and POS sale numbers, card,
' check and document text, and the customer's code and full name. Like the other DTOs in this set,
' it is a serializable holder whose properties read and write private fields one to one, with no
' logic of their own. Nothing in the class fixes the sign of Amnt_NR or works out a balance; any
' balance comes from outside this class.
Imports System

<Serializable()>
Public Class dtoV_CustomerPymtBalance

    Private m_Sale_ID As Nullable(Of System.Decimal)

    Private m_Cust_ID As Nullable(Of System.Decimal)

    ''' <summary>
    ''' Nullable, so a row with no amount stays apart from one with zero; no sign or range is
    ''' enforced.
    ''' </summary>
    Private m_Amnt_NR As Nullable(Of System.Decimal)

    ''' <summary>
    ''' PymtType and Pay_CD are two separate strings; the class keeps both and maps neither onto the
    ''' other.
    ''' </summary>
    Private m_PymtType As String

    Private m_Pay_DT As Nullable(Of System.DateTime)

    Private m_Creat_DT As Nullable(Of System.DateTime)

    Private m_Reg_Num_NR As Nullable(Of System.Decimal)

    ''' <summary>
    ''' Lower-case name, unlike POS_Sale_NR in dtoV_CustomerPymt. VB ignores the difference, but
    ''' reflection lookups by name are case-sensitive by default, so mapping by property name
    ''' between the two classes would miss it.
    ''' </summary>
    Private m_pos_sale_nr As Nullable(Of System.Decimal)

    ''' <summary>
    ''' Card_No_TX is kept as given; the class does not mask or trim it.
    ''' </summary>
    Private m_Card_No_TX As String

    Private m_Ref_Sale_Pay_CD As String

    ''' <summary>
    ''' A nullable decimal here, while dtoV_CustomerPymt keeps Invoice_ID as a String.
    ''' </summary>
    Private m_Invoice_ID As Nullable(Of System.Decimal)

    Private m_Pymt_ID As Nullable(Of System.Decimal)

    Private m_InvoiceNo_TX As String

    Private m_Pay_CD As String

    Private m_Doc_Num_TX As String

    Private m_Ref_Customer_CD As String

    Private m_FullName As String

    Private m_Activ_YN As String

    Private m_Check_TX As String

    Private m_DtoGUID As System.Guid

    Private m_IsInserted As System.Boolean

    Private m_HasChanges As System.Boolean

    Private m_IsDeleted As System.Boolean

    ''' <summary>
    ''' Sets no field, so Sale_ID, Pymt_ID and the other keys start with no value and the flags
    ''' start False.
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
    ''' A plain flag with no link to the setters below; it stays False unless a caller sets it.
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

    Public Property Sale_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Sale_ID
        End Get
        Set
            Me.m_Sale_ID = value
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

    Public Property Amnt_NR() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Amnt_NR
        End Get
        Set
            Me.m_Amnt_NR = value
        End Set
    End Property

    Public Property PymtType() As String
        Get
            Return Me.m_PymtType
        End Get
        Set
            Me.m_PymtType = value
        End Set
    End Property

    Public Property Pay_DT() As Nullable(Of System.DateTime)
        Get
            Return Me.m_Pay_DT
        End Get
        Set
            Me.m_Pay_DT = value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of System.DateTime)
        Get
            Return Me.m_Creat_DT
        End Get
        Set
            Me.m_Creat_DT = value
        End Set
    End Property

    Public Property Reg_Num_NR() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Reg_Num_NR
        End Get
        Set
            Me.m_Reg_Num_NR = value
        End Set
    End Property

    Public Property pos_sale_nr() As Nullable(Of System.Decimal)
        Get
            Return Me.m_pos_sale_nr
        End Get
        Set
            Me.m_pos_sale_nr = value
        End Set
    End Property

    Public Property Card_No_TX() As String
        Get
            Return Me.m_Card_No_TX
        End Get
        Set
            Me.m_Card_No_TX = value
        End Set
    End Property

    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return Me.m_Ref_Sale_Pay_CD
        End Get
        Set
            Me.m_Ref_Sale_Pay_CD = value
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

    Public Property Pymt_ID() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Pymt_ID
        End Get
        Set
            Me.m_Pymt_ID = value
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

    Public Property Pay_CD() As String
        Get
            Return Me.m_Pay_CD
        End Get
        Set
            Me.m_Pay_CD = value
        End Set
    End Property

    Public Property Doc_Num_TX() As String
        Get
            Return Me.m_Doc_Num_TX
        End Get
        Set
            Me.m_Doc_Num_TX = value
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

    Public Property FullName() As String
        Get
            Return Me.m_FullName
        End Get
        Set
            Me.m_FullName = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set
            Me.m_Activ_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Check_TX is the last member; like the rest, it stores the assigned string unchanged, Nothing
    ''' included.
    ''' </summary>
    Public Property Check_TX() As String
        Get
            Return Me.m_Check_TX
        End Get
        Set
            Me.m_Check_TX = value
        End Set
    End Property


End Class
