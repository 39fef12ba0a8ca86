' Holds one row of the V_ItemMonthSale view as a serializable object. Each property simply reads
' or writes its own field, and no member depends on another. All numbers, including Month and
' Year, are Decimal?, so a NULL column stays Nothing rather than 0. The tracking flags are plain
' storage that the class never updates; callers must keep them current.
Option Strict Off


''' <summary>
''' The auto-updatable Data Transfer Object for records which map to the V_ItemMonthSale view in the TSQL database.
''' The basic table or view definitions are defined in the database schema file
''' "$\database\BaseDatabaseSchema.sql"
''' </summary>
<System.Serializable()> _
Public Class dtoV_ItemMonthSale

#Region " Data Structure "

    Private m_Item_ID As Decimal?
    Private m_Qty As Decimal?
    ''' <summary>
    ''' CostTotal and Total are stored values, not derived from each other or from Qty. A row with
    ''' Qty 3 and Total 12 yields a unit figure only if a caller divides 12 / 3 = 4.
    ''' </summary>
    Private m_CostTotal As Decimal?
    Private m_Total As Decimal?
    ''' <summary>
    ''' Month and Year are Decimal?, not Integer, so building a date needs conversion, as in New
    ''' DateTime(CInt(Year.Value), CInt(Month.Value), 1). If either is Nothing, .Value throws.
    ''' </summary>
    Private m_Month As Decimal?
    Private m_Year As Decimal?
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' Sale_DT is stored apart from Month and Year, and the class does not check that they agree.
    ''' </summary>
    Private m_Sale_DT As DateTime?

#End Region

#Region " Tracking "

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

#End Region

#Region " Public Properties "

    Public Property Item_ID() As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Item_ID = value
        End Set
    End Property

    Public Property Qty() As Decimal?
        Get
            Return m_Qty
        End Get
        Set(ByVal value As Decimal?)
            m_Qty = value
        End Set
    End Property

    Public Property CostTotal() As Decimal?
        Get
            Return m_CostTotal
        End Get
        Set(ByVal value As Decimal?)
            m_CostTotal = value
        End Set
    End Property

    Public Property Total() As Decimal?
        Get
            Return m_Total
        End Get
        Set(ByVal value As Decimal?)
            m_Total = value
        End Set
    End Property

    Public Property Month() As Decimal?
        Get
            Return m_Month
        End Get
        Set(ByVal value As Decimal?)
            m_Month = value
        End Set
    End Property

    Public Property Year() As Decimal?
        Get
            Return m_Year
        End Get
        Set(ByVal value As Decimal?)
            m_Year = value
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Store_ID = value
        End Set
    End Property

    Public Property Sale_DT() As DateTime?
        Get
            Return m_Sale_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Sale_DT = value
        End Set
    End Property

#End Region

End Class
