' Holds one row of a customer sales summary: customer key and full name, dollars sold, a
' sale-detail date and a store key, plus the shared Guid and three status flags. The properties
' are direct get/set pairs over private fields, with no aggregation. Any summing of Dol_Sold_NR
' across rows happens outside this class.
Imports System

<Serializable()>
Public Class dtoV_CustomerSalesReport

    Private m_Cust_ID As Nullable(Of System.Decimal)

    Private m_FullName As String

    ''' <summary>
    ''' Nullable, so a customer with no sales value carries no value rather than zero; reading
    ''' .Value in that case throws InvalidOperationException.
    ''' </summary>
    Private m_Dol_Sold_NR As Nullable(Of System.Decimal)

    ''' <summary>
    ''' Sale_Dtl_DT is one date per row; the class holds no range or period.
    ''' </summary>
    Private m_Sale_Dtl_DT As Nullable(Of System.DateTime)

    Private m_Store_ID As Nullable(Of System.Decimal)

    Private m_DtoGUID As System.Guid

    Private m_IsInserted As System.Boolean

    Private m_HasChanges As System.Boolean

    Private m_IsDeleted As System.Boolean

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
    ''' Left False by the constructor and not set by any data setter.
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

    Public Property FullName() As String
        Get
            Return Me.m_FullName
        End Get
        Set
            Me.m_FullName = value
        End Set
    End Property

    Public Property Dol_Sold_NR() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Dol_Sold_NR
        End Get
        Set
            Me.m_Dol_Sold_NR = value
        End Set
    End Property

    Public Property Sale_Dtl_DT() As Nullable(Of System.DateTime)
        Get
            Return Me.m_Sale_Dtl_DT
        End Get
        Set
            Me.m_Sale_Dtl_DT = value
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


End Class
