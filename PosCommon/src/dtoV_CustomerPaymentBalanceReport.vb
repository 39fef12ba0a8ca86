' Holds one row of customer payment data for reporting: a customer key, an amount, a payment date,
' and audit columns for who created and last changed the row and when. Values move in and out only
' through paired get/set properties over private fields. Nothing is computed, validated or raised
' as an event. Because the class is marked Serializable, its private fields, not its properties,
' make up the serialized form.
Imports System

<Serializable()>
Public Class dtoV_CustomerPaymentBalanceReport

    Private m_Cust_ID As Nullable(Of System.Decimal)

    ''' <summary>
    ''' Nullable, so a missing amount stays distinct from an amount of zero.
    ''' </summary>
    Private m_Amnt_NR As Nullable(Of System.Decimal)

    Private m_Mod_BY As String

    Private m_Mod_DT As Nullable(Of System.DateTime)

    Private m_Creat_BY As String

    Private m_Creat_DT As Nullable(Of System.DateTime)

    ''' <summary>
    ''' Activ_YN is a free string, not a Boolean, and the setter accepts any text, including
    ''' Nothing.
    ''' </summary>
    Private m_Activ_YN As String

    Private m_Pay_DT As Nullable(Of System.DateTime)

    ''' <summary>
    ''' Kept apart from Mod_DT so a second modified time can be held; the class never copies one
    ''' into the other, so whatever the filling code assigns is what it holds.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of System.DateTime)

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
    ''' Setting any data property leaves this flag untouched, so callers must raise it themselves
    ''' when they edit a field.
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

    Public Property Amnt_NR() As Nullable(Of System.Decimal)
        Get
            Return Me.m_Amnt_NR
        End Get
        Set
            Me.m_Amnt_NR = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set
            Me.m_Mod_BY = value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of System.DateTime)
        Get
            Return Me.m_Mod_DT
        End Get
        Set
            Me.m_Mod_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set
            Me.m_Creat_BY = value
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

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set
            Me.m_Activ_YN = value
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

    Public Property OriginalMod_DT() As Nullable(Of System.DateTime)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set
            Me.m_OriginalMod_DT = value
        End Set
    End Property


End Class
