' Holds one record of Item_ID, Qty, Total, Store_ID, Sale_DT, Cost_NR and Dol_Sold_NR, plus a Guid
' and three Boolean flags that callers use for their own bookkeeping. Every property reads or
' replaces its private field with no validation, conversion or side effect, so any member can hold
' Nothing or any value of its type. Setting a value property never raises HasChanges, so callers
' that track edits must set the flags themselves. The Serializable attribute lets the runtime's
' field-based serializers write the object, which makes the private field names part of its stored
' form.
Imports System

<Serializable()>
Public Class dtoV_ItemSale

    ''' <summary>
    ''' Each value field is Nullable, so a missing value stays Nothing instead of becoming 0, and
    ''' reading .Value on an empty one throws InvalidOperationException.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Qty As Nullable(Of Decimal)
    Private m_Total As Nullable(Of Decimal)
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Sale_DT As Nullable(Of DateTime)
    Private m_Cost_NR As Nullable(Of Decimal)
    Private m_Dol_Sold_NR As Nullable(Of Decimal)

    ''' <summary>
    ''' The constructor does not fill these four members. The Booleans start False, and nothing in
    ''' this class ever assigns DtoGUID.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

''' <summary>
''' Leaves every value field as Nothing. Total is stored as given and is not derived from Qty,
''' Cost_NR or any other member.
''' </summary>
Public Sub New()
End Sub

Public Property DtoGUID() As System.Guid
  Get
    Return m_DtoGUID
  End Get
  Set(ByVal value As System.Guid)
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


Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Public Property Qty() As Nullable(Of Decimal)
        Get
            Return m_Qty
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Qty = value
        End Set
    End Property

    Public Property Total() As Nullable(Of Decimal)
        Get
            Return m_Total
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Total = value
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

    Public Property Sale_DT() As Nullable(Of DateTime)
        Get
            Return m_Sale_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Sale_DT = value
        End Set
    End Property


    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Cost_NR = value
        End Set
    End Property


    ''' <summary>
    ''' Dol_Sold_NR and Cost_NR are independent of each other, so a Cost_NR of 4 and a Dol_Sold_NR
    ''' of 10 are kept without any margin being computed or checked.
    ''' </summary>
    Public Property Dol_Sold_NR() As Nullable(Of Decimal)
        Get
            Return m_Dol_Sold_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dol_Sold_NR = value
        End Set
    End Property


End Class
