' Holds one line of item sales figures: descriptive text, item and store identifiers, a SKU, the
' sale detail date, a quantity and an extended price. It also carries the same DtoGUID and
' tracking flags as the editable promotion objects. Every property reads and writes its field
' directly. No value is computed from another, so totals or unit prices must be worked out by the
' code that uses these rows.
Option Strict On

Imports System

<Serializable()> _
Public Class dtoV_PromoSalesByItemReport
    Inherits Object

    ''' <summary>
    ''' Dept, Category and ColorName are text, not IDs. Grouping or sorting on them works on the
    ''' text exactly as stored, with case and spacing kept.
    ''' </summary>
    Private m_Dept As String
    Private m_Category As String
    Private m_ColorName As String
    Private m_Name_TX As String
    Private m_Item_ID As Decimal?
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Vendor_Name_TX As String
    ''' <summary>
    ''' ExtPrice is not computed from Qty, so a line with Qty 3 and ExtPrice 0 is accepted. Dividing
    ''' ExtPrice by Qty gives Nothing if either is Nothing, and throws DivideByZeroException when
    ''' Qty has the value 0.
    ''' </summary>
    Private m_Qty As Decimal?
    Private m_ExtPrice As Decimal?
    Private m_Store_ID As Decimal?
    Private m_SKU_TX As String
    ''' <summary>
    ''' Sale_Dtl_DT may be Nothing, so date filtering or grouping on it must handle a missing date.
    ''' </summary>
    Private m_Sale_Dtl_DT As Date?
    ''' <summary>
    ''' DtoGUID is not set by the constructor; callers must assign it when they need one value per
    ''' row.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set

    End Property

    ''' <summary>
    ''' The three tracking flags start False and change only when a caller sets them. No combination
    ''' is enforced.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set

    End Property


    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set

    End Property


    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set

    End Property


    ''' <summary>
    ''' Runs only the Object constructor, leaving every field at Nothing or False.
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub
    Public Property Dept() As String
        Get
            Return Me.m_Dept
        End Get
        Set(ByVal value As String)
            Me.m_Dept = value
        End Set

    End Property

    Public Property Category() As String
        Get
            Return Me.m_Category
        End Get
        Set(ByVal value As String)
            Me.m_Category = value
        End Set

    End Property

    Public Property ColorName() As String
        Get
            Return Me.m_ColorName
        End Get
        Set(ByVal value As String)
            Me.m_ColorName = value
        End Set

    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Name_TX = value
        End Set

    End Property

    Public Property Item_ID() As Decimal?
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            Me.m_Item_ID = value
        End Set

    End Property

    Public Property Style_TX() As String
        Get
            Return Me.m_Style_TX
        End Get
        Set(ByVal value As String)
            Me.m_Style_TX = value
        End Set

    End Property

    Public Property Size_TX() As String
        Get
            Return Me.m_Size_TX
        End Get
        Set(ByVal value As String)
            Me.m_Size_TX = value
        End Set

    End Property

    Public Property Vendor_Name_TX() As String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Vendor_Name_TX = value
        End Set

    End Property

    Public Property Qty() As Decimal?
        Get
            Return Me.m_Qty
        End Get
        Set(ByVal value As Decimal?)
            Me.m_Qty = value
        End Set

    End Property

    Public Property ExtPrice() As Decimal?
        Get
            Return Me.m_ExtPrice
        End Get
        Set(ByVal value As Decimal?)
            Me.m_ExtPrice = value
        End Set

    End Property

    Public Property Store_ID() As Decimal?
        Get
            Return Me.m_Store_ID
        End Get
        Set(ByVal value As Decimal?)
            Me.m_Store_ID = value
        End Set

    End Property

    Public Property SKU_TX() As String
        Get
            Return Me.m_SKU_TX
        End Get
        Set(ByVal value As String)
            Me.m_SKU_TX = value
        End Set

    End Property

    Public Property Sale_Dtl_DT() As Date?
        Get
            Return Me.m_Sale_Dtl_DT
        End Get
        Set(ByVal value As Date?)
            Me.m_Sale_Dtl_DT = value
        End Set

    End Property

End Class
