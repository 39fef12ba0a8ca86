' Holds one line of sales detail: item and SKU, a default description beside the item name,
' department, category and store as both IDs and names, the sale date and number, a quantity, an
' extended price and an exclusion text. Properties pass values straight through to their fields
' with no checks. The class is serializable and carries caller-set tracking flags and a DtoGUID
' that no setter touches.
Option Strict On

Imports System

<Serializable()> _
Public Class dtoV_PromptForDescSaleDtlReport
    Inherits Object


    Private m_Item_ID As Decimal?
    Private m_SKU_TX As String
    ''' <summary>
    ''' defaultDescription and Name_TX are separate values. Neither getter falls back to the other
    ''' when its own field is Nothing.
    ''' </summary>
    Private m_defaultDescription As String
    Private m_ExtPrice As Decimal?
    ''' <summary>
    ''' The ID and name pairs (Dept_ID with Dept, Category_ID with Category, Store_ID with
    ''' StoreName) are not kept in step. Changing an ID leaves its name as it was.
    ''' </summary>
    Private m_Dept_ID As Decimal?
    Private m_Dept As String
    Private m_Category_ID As Decimal?
    Private m_Category As String
    Private m_Store_ID As Decimal?
    Private m_StoreName As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Qty and ExtPrice are independent. A zero or Nothing Qty is stored as given, so any per-unit
    ''' division by it must guard those cases.
    ''' </summary>
    Private m_Qty As Decimal?
    Private m_Sale_DT As Date?
    ''' <summary>
    ''' POS_Sale_NR is numeric, so any leading zeros are lost, and Nothing is an allowed value.
    ''' </summary>
    Private m_POS_Sale_NR As Decimal?
    ''' <summary>
    ''' Exclude_From_Report_YN is stored as given. Nothing in this class reads it or filters on it.
    ''' </summary>
    Private m_Exclude_From_Report_YN As String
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
    ''' IsInserted, HasChanges and IsDeleted start False, are independent, and are never changed by
    ''' the data setters.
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
    ''' Runs only the Object constructor; every field keeps its default of Nothing or False.
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub
    Public Property Item_ID() As Decimal?
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            Me.m_Item_ID = value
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


    ''' <summary>
    ''' Visual Basic names are case-insensitive, so adding a member spelled DefaultDescription would
    ''' clash with this one.
    ''' </summary>
    Public Property defaultDescription() As String
        Get
            Return Me.m_defaultDescription
        End Get
        Set(ByVal value As String)
            Me.m_defaultDescription = value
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

    Public Property Dept_ID() As Decimal?
        Get
            Return Me.m_Dept_ID
        End Get
        Set(ByVal value As Decimal?)
            Me.m_Dept_ID = value
        End Set

    End Property

    Public Property Dept() As String
        Get
            Return Me.m_Dept
        End Get
        Set(ByVal value As String)
            Me.m_Dept = value
        End Set

    End Property

    Public Property Category_ID() As Decimal?
        Get
            Return Me.m_Category_ID
        End Get
        Set(ByVal value As Decimal?)
            Me.m_Category_ID = value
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

    Public Property Store_ID() As Decimal?
        Get
            Return Me.m_Store_ID
        End Get
        Set(ByVal value As Decimal?)
            Me.m_Store_ID = value
        End Set

    End Property

    Public Property StoreName() As String
        Get
            Return Me.m_StoreName
        End Get
        Set(ByVal value As String)
            Me.m_StoreName = value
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

    Public Property Qty() As Decimal?
        Get
            Return Me.m_Qty
        End Get
        Set(ByVal value As Decimal?)
            Me.m_Qty = value
        End Set

    End Property

    Public Property Sale_DT() As Date?
        Get
            Return Me.m_Sale_DT
        End Get
        Set(ByVal value As Date?)
            Me.m_Sale_DT = value
        End Set

    End Property

    Public Property POS_Sale_NR() As Decimal?
        Get
            Return Me.m_POS_Sale_NR
        End Get
        Set(ByVal value As Decimal?)
            Me.m_POS_Sale_NR = value
        End Set

    End Property

    Public Property Exclude_From_Report_YN() As String
        Get
            Return Me.m_Exclude_From_Report_YN
        End Get
        Set(ByVal value As String)
            Me.m_Exclude_From_Report_YN = value
        End Set

    End Property

End Class
