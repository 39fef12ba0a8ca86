' Holds one row of the V_ItemMinMax view as a serializable object whose public properties read and
' write their backing fields directly, with no checks or side effects. Quantities and ids are
' Decimal?, so a NULL column stays Nothing instead of becoming 0. The tracking flags beside the
' data are never changed by the class itself, so loading and saving code must maintain them.
' Option Strict Off permits implicit narrowing conversions in this file.
Option Strict Off


''' <summary>
''' The auto-updatable Data Transfer Object for records which map to the V_ItemMinMax view in the TSQL database.
''' The basic table or view definitions are defined in the database schema file
''' "$\database\BaseDatabaseSchema.sql"
''' </summary>
<System.Serializable()> _
Public Class dtoV_ItemMinMax

#Region " Data Structure "

    Private m_Item_ID As Decimal?
    Private m_Name_TX As String
    ''' <summary>
    ''' Min and max are stored independently. Nothing ensures Current_Min_Qty is not above
    ''' Current_Max_Qty, so a row with min 10 and max 5 is held exactly as given.
    ''' </summary>
    Private m_Current_Min_Qty As Decimal?
    Private m_Current_Max_Qty As Decimal?
    ''' <summary>
    ''' Order_Qty is stored as given, not computed from the min, max or inventory fields, so
    ''' changing those leaves it untouched.
    ''' </summary>
    Private m_Order_Qty As Decimal?
    Private m_Inventory_Qty As Decimal?
    Private m_Warehouse_ID As Decimal?
    ''' <summary>
    ''' Warehouse_ID, Warehouse_Location_ID and Item_Location_ID are three independent values, and
    ''' the class does not check that they agree.
    ''' </summary>
    Private m_Warehouse_Location_ID As Decimal?
    Private m_Item_Location_ID As Decimal?

#End Region

#Region " Tracking "

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Setting Current_Max_Qty or any other data property does not set HasChanges, so callers must
    ''' set it themselves.
    ''' </summary>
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

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Current_Min_Qty() As Decimal?
        Get
            Return m_Current_Min_Qty
        End Get
        Set(ByVal value As Decimal?)
            m_Current_Min_Qty = value
        End Set
    End Property

    Public Property Current_Max_Qty() As Decimal?
        Get
            Return m_Current_Max_Qty
        End Get
        Set(ByVal value As Decimal?)
            m_Current_Max_Qty = value
        End Set
    End Property

    Public Property Order_Qty() As Decimal?
        Get
            Return m_Order_Qty
        End Get
        Set(ByVal value As Decimal?)
            m_Order_Qty = value
        End Set
    End Property

    Public Property Inventory_Qty() As Decimal?
        Get
            Return m_Inventory_Qty
        End Get
        Set(ByVal value As Decimal?)
            m_Inventory_Qty = value
        End Set
    End Property

    Public Property Warehouse_ID() As Decimal?
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Warehouse_ID = value
        End Set
    End Property

    Public Property Warehouse_Location_ID() As Decimal?
        Get
            Return m_Warehouse_Location_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Warehouse_Location_ID = value
        End Set
    End Property

    Public Property Item_Location_ID() As Decimal?
        Get
            Return m_Item_Location_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Item_Location_ID = value
        End Set
    End Property

#End Region

End Class
