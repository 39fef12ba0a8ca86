' Carries the reduced form of a customer balance row: only a nullable customer key and a nullable
' amount, alongside the shared Guid and three status flags. Properties are plain get/set pairs
' over private fields, and the Serializable attribute makes those fields the persisted state.
Imports System

<Serializable()>
Public Class dtoV_CustomerPymtBalanceLite

    Private m_Cust_ID As Nullable(Of System.Decimal)

    ''' <summary>
    ''' Nullable: a customer with no amount holds no value rather than zero, and reading .Value in
    ''' that state throws InvalidOperationException.
    ''' </summary>
    Private m_Amnt_NR As Nullable(Of System.Decimal)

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


End Class
