' Holds one record of sale-detail and payment values, such as sale and detail IDs, unit price,
' store, customer, payment and audit stamps, as a serializable set of plain properties. Each
' property reads and writes its own private field with no validation or conversion, and no
' property depends on another. Numbers and dates are Nullable, so an unset value is Nothing rather
' than zero. The bookkeeping members DtoGUID, IsInserted, HasChanges and IsDeleted change only
' when a caller sets them directly.
Option Strict Off
Option Explicit On

Imports System

''' <summary>
''' Formatter-based serialization writes all private fields by name, so renaming or retyping one
''' breaks reading data stored with the earlier shape.
''' </summary>
<Serializable>  _
Public Class dtoV_UnappliedPayments
    ''' <summary>
    ''' Every field backs one property of the same name without m_. None is initialized, so a new
    ''' instance holds Nothing in every data field.
    ''' </summary>
    Private m_Sale_DTl_ID As Nullable(Of Decimal)
    Private m_Sale_ID As Nullable(Of Decimal)
    Private m_Unit_Price_NR As Nullable(Of Decimal)
    Private m_Ref_Sale_Dtl_CD As String
    ''' <summary>
    ''' Held as free text under the name it has; no check limits its content.
    ''' </summary>
    Private m_ERRCRT_YN As String
    Private m_Sale_DTL_DT As Nullable(Of DateTime)
    Private m_POS_Sale_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing checks that this differs from POS_Sale_Dtl_ID, so a record can name itself as its
    ''' own parent.
    ''' </summary>
    Private m_Parent_POS_Sale_Dtl_ID As Nullable(Of Decimal)
    Private m_POS_Sale_NR As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Activ_YN As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Trans_DT As Nullable(Of DateTime)
    Private m_Void_YN As String
    Private m_Cust_ID As Nullable(Of Decimal)
    Private m_Payment_Dtls_NR As Nullable(Of Decimal)
    Private m_Pymt_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Data setters never touch these four, so editing Unit_Price_NR, for example, leaves
    ''' HasChanges False until the caller sets it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' No Guid is generated here, so all instances share the default value until each is given its
    ''' own.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' The three flags are unrelated Booleans; nothing stops IsInserted and IsDeleted from both
    ''' being True.
    ''' </summary>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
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
    Public Property Sale_DTl_ID() As Nullable(Of Decimal)
        Get
            Return m_Sale_DTl_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Sale_DTl_ID = value
        End Set
    End Property
    Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Sale_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Arithmetic on an empty Unit_Price_NR yields Nothing: 12.50 plus Nothing gives Nothing, not
    ''' 12.50.
    ''' </summary>
    Public Property Unit_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Unit_Price_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Unit_Price_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Held as String, unlike the numeric ID fields, so numeric comparison or arithmetic on it
    ''' needs an explicit conversion first.
    ''' </summary>
    Public Property Ref_Sale_Dtl_CD() As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(value As String)
            m_Ref_Sale_Dtl_CD = value
        End Set
    End Property
    Public Property ERRCRT_YN() As String
        Get
            Return m_ERRCRT_YN
        End Get
        Set(value As String)
            m_ERRCRT_YN = value
        End Set
    End Property
    Public Property Sale_DTL_DT() As Nullable(Of DateTime)
        Get
            Return m_Sale_DTL_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Sale_DTL_DT = value
        End Set
    End Property
    Public Property POS_Sale_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_POS_Sale_Dtl_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_POS_Sale_Dtl_ID = value
        End Set
    End Property
    Public Property Parent_POS_Sale_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Parent_POS_Sale_Dtl_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Parent_POS_Sale_Dtl_ID = value
        End Set
    End Property
    Public Property POS_Sale_NR() As String
        Get
            Return m_POS_Sale_NR
        End Get
        Set(value As String)
            m_POS_Sale_NR = value
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property
    Public Property Trans_DT() As Nullable(Of DateTime)
        Get
            Return m_Trans_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Trans_DT = value
        End Set
    End Property
    ''' <summary>
    ''' Free text that is independent of Activ_YN and IsDeleted; setting one changes neither of the
    ''' others.
    ''' </summary>
    Public Property Void_YN() As String
        Get
            Return m_Void_YN
        End Get
        Set(value As String)
            m_Void_YN = value
        End Set
    End Property
    ''' <summary>
    ''' With VB Nullable comparison, Cust_ID = x yields Nothing when Cust_ID is empty, which If
    ''' treats as False.
    ''' </summary>
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property
    Public Property Payment_Dtls_NR() As Nullable(Of Decimal)
        Get
            Return m_Payment_Dtls_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Payment_Dtls_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Payment_Dtls_NR and Pymt_ID are stored independently, and neither is checked against the
    ''' other.
    ''' </summary>
    Public Property Pymt_ID() As Nullable(Of Decimal)
        Get
            Return m_Pymt_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Pymt_ID = value
        End Set
    End Property
End Class
