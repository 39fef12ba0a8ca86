' Carries one row of unpaid-charge data: customer, sale, invoice and store keys, invoice dates,
' total and payments figures, term days, a finance-charge date, and the same GUID and three state
' flags as the other data classes. Each property only stores and returns its own private field, so
' no value is derived from another and no call order is needed. Nullable types keep absent numbers
' and dates as Nothing, and Option Strict Off defers type conversion checks on assignment to run
' time.
Option Strict Off
Imports GalriVik

''' <summary>
''' With no field excluded, every private field, the GUID and the flags included, is part of the
''' serialized form.
''' </summary>
<System.Serializable()>
Public Class dtoV_Unpaid_Charges

    Private m_Pymt_ID As Nullable(Of Decimal)

    Private m_Cust_ID As Nullable(Of Decimal)

    Private m_Sale_Sale_ID As Nullable(Of Decimal)

    Private m_InvoiceNo_TX As String

    Private m_Invoice_DT As Nullable(Of Date)

    Private m_Invoice_ID As Nullable(Of Decimal)

    Private m_Store_ID As Nullable(Of Decimal)

    Private m_Creat_DT As Nullable(Of Date)

    Private m_Creat_BY As String

    Private m_Mod_DT As Nullable(Of Date)

    ''' <summary>
    ''' Spelled Mod_By here but Mod_BY in dtoV_UnpaidInvoice; VB code accepts either, while
    ''' case-sensitive name lookups such as default reflection see two different names.
    ''' </summary>
    Private m_Mod_By As String

    Private m_Activ_YN As String

    Private m_Sale_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' No balance is kept: subtracting Payments_NR from Invoice_Total_NR gives 250 - 100 = 150 when
    ''' both are set and Nothing when either is Nothing.
    ''' </summary>
    Private m_Invoice_Total_NR As Nullable(Of Decimal)

    Private m_Payments_NR As Nullable(Of Decimal)

    ''' <summary>
    ''' Due_DT and Term_Days_NR are stored independently: changing Term_Days_NR to 30 leaves Due_DT
    ''' at its old value, because no setter recomputes it from Invoice_DT.
    ''' </summary>
    Private m_Due_DT As Nullable(Of Date)

    Private m_Term_Days_NR As Nullable(Of Decimal)

    Private m_FullName As String

    ''' <summary>
    ''' A separate nullable date that nothing here derives from Due_DT or any other field, so it
    ''' stays Nothing until assigned.
    ''' </summary>
    Private m_Finance_Charge_DT As Nullable(Of Date)

    ''' <summary>
    ''' Guid.Empty until assigned; the class never creates one, and the flags below start False and
    ''' change only through their own setters.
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

    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get

        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Pymt_ID() As Nullable(Of Decimal)
        Get
            Return m_Pymt_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Pymt_ID = value
        End Set
    End Property

    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property

    Public Property Sale_Sale_ID() As Nullable(Of Decimal)
        Get
            Return m_Sale_Sale_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Sale_Sale_ID = value
        End Set
    End Property

    Public Property InvoiceNo_TX() As String
        Get
            Return m_InvoiceNo_TX
        End Get

        Set(ByVal value As String)
            m_InvoiceNo_TX = value
        End Set
    End Property

    Public Property Invoice_DT() As Nullable(Of Date)
        Get
            Return m_Invoice_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Invoice_DT = value
        End Set
    End Property

    Public Property Invoice_ID() As Nullable(Of Decimal)
        Get
            Return m_Invoice_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Invoice_ID = value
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

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get

        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_By() As String
        Get
            Return m_Mod_By
        End Get

        Set(ByVal value As String)
            m_Mod_By = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get

        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Sale_ID = value
        End Set
    End Property

    Public Property Invoice_Total_NR() As Nullable(Of Decimal)
        Get
            Return m_Invoice_Total_NR
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Invoice_Total_NR = value
        End Set
    End Property

    Public Property Payments_NR() As Nullable(Of Decimal)
        Get
            Return m_Payments_NR
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Payments_NR = value
        End Set
    End Property

    Public Property Due_DT() As Nullable(Of Date)
        Get
            Return m_Due_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Due_DT = value
        End Set
    End Property

    Public Property Term_Days_NR() As Nullable(Of Decimal)
        Get
            Return m_Term_Days_NR
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Term_Days_NR = value
        End Set
    End Property

    Public Property FullName() As String
        Get
            Return m_FullName
        End Get

        Set(ByVal value As String)
            m_FullName = value
        End Set
    End Property

    Public Property Finance_Charge_DT() As Nullable(Of Date)
        Get
            Return m_Finance_Charge_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Finance_Charge_DT = value
        End Set
    End Property
End Class
