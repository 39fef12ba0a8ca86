' Holds one record of per-sale payment amounts, meaning sale and detail IDs, a customer, a payment
' amount and an applied amount, as serializable plain properties that are read and written with no
' validation. No remaining balance is derived here; callers compute any such value from the two
' amounts.
Option Strict Off
Option Explicit On

Imports System

''' <summary>
''' Formatter-based serialization writes every private field by name, so renaming or retyping one
''' breaks reading stored data.
''' </summary>
<Serializable>  _
Public Class dtoV_UnappliedPymtAmounts
    Private m_Sale_Dtl_ID As Nullable(Of Decimal)
    Private m_Sale_ID As Nullable(Of Decimal)
    Private m_Cust_ID As Nullable(Of Decimal)
    Private m_Pymt_Amnt_NR As Nullable(Of Decimal)
    Private m_Applied_Amnt_NR As Nullable(Of Decimal)

    ''' <summary>
    ''' Data setters never change these four; DtoGUID keeps its default value until a caller assigns
    ''' it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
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
    Public Property Sale_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Sale_Dtl_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Sale_Dtl_ID = value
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
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property
    ''' <summary>
    ''' A caller computing Pymt_Amnt_NR minus Applied_Amnt_NR gets 60 from 100 and 40, but Nothing
    ''' if either amount is empty.
    ''' </summary>
    Public Property Pymt_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Pymt_Amnt_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Pymt_Amnt_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing checks that this stays at or below Pymt_Amnt_NR; any Decimal, including a negative
    ''' one, is stored.
    ''' </summary>
    Public Property Applied_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Applied_Amnt_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Applied_Amnt_NR = value
        End Set
    End Property
End Class
