' Gathers, for one row, a warehouse, an item with its Inventory count, a location inside the
' warehouse, and text for department, category, sub-category, manufacturer and vendor, mostly as
' an ID field with a name field beside it. The class performs no lookups: each ID and its matching
' name are separate fields, so a caller that changes one must also change the other or the pair
' will disagree. Every property only reads and writes its backing field, and DtoGUID and the three
' flags are plain storage that no setter touches. Because the class is Serializable, it is
' captured field by field, so renaming or retyping a private field breaks reading data written
' before the change.
Imports System

<Serializable()>
Public Class dtoV_ItemsByWarehouseLocationReport

    ''' <summary>
    ''' Warehouse_ID and Warehouse_Name_TX are stored separately. Setting the ID does not refresh
    ''' the name.
    ''' </summary>
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Inventory accepts fractional and negative values, and an unknown count is Nothing rather
    ''' than 0. VB nullable arithmetic spreads Nothing: 5 + Nothing gives Nothing, so a sum over
    ''' rows must skip or replace empty counts.
    ''' </summary>
    Private m_Inventory As Nullable(Of Decimal)
    ''' <summary>
    ''' Warehouse_Location_ID pairs with Location_Name_TX under the same caller-kept rule as the
    ''' warehouse pair above.
    ''' </summary>
    Private m_Warehouse_Location_ID As Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    Private m_Name_TX As String
    Private m_UPC_TX As String
    ''' <summary>
    ''' Dept_ID pairs with Dept, Category_ID with Category, Sub_Category_ID with Sub_Category and
    ''' Mfg_ID with Mfg_Name_TX. Only callers keep these pairs in step.
    ''' </summary>
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Dept As String
    Private m_Category As String
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category As String
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Mfg_Name_TX As String
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    ''' <summary>
    ''' Default_Vendor_YN is a free String with no limit on its content, and default String equality
    ''' in VB is case-sensitive, so "y" and "Y" compare unequal.
    ''' </summary>
    Private m_Default_Vendor_YN As String
    ''' <summary>
    ''' VendorPartNo has no _TX suffix like the other text fields. Its property carries the same
    ''' spelling, so name-based binding must use it exactly.
    ''' </summary>
    Private m_VendorPartNo As String

    ''' <summary>
    ''' These four members are not part of the row data. They start as the default values of their
    ''' types, and the constructor does not set them.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Sets nothing, so every String starts as Nothing and every Nullable starts with no value.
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

    ''' <summary>
    ''' HasChanges is a plain flag. No property setter in this class sets it, so marking the row as
    ''' edited is the caller's job.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Setting IsDeleted does not clear or lock any field, so the row's values stay readable and
    ''' writable afterward.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property


    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Warehouse_ID = value
        End Set
    End Property

    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            m_Warehouse_Name_TX = value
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

    Public Property Inventory() As Nullable(Of Decimal)
        Get
            Return m_Inventory
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Inventory = value
        End Set
    End Property

    Public Property Warehouse_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_Location_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Warehouse_Location_ID = value
        End Set
    End Property

    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal value As String)
            m_Location_Name_TX = value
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

    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            m_UPC_TX = value
        End Set
    End Property

    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property

    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            m_Dept = value
        End Set
    End Property

    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            m_Category = value
        End Set
    End Property

    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category() As String
        Get
            Return m_Sub_Category
        End Get
        Set(ByVal value As String)
            m_Sub_Category = value
        End Set
    End Property

    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Mfg_ID = value
        End Set
    End Property

    Public Property Mfg_Name_TX() As String
        Get
            Return m_Mfg_Name_TX
        End Get
        Set(ByVal value As String)
            m_Mfg_Name_TX = value
        End Set
    End Property

    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    Public Property Default_Vendor_YN() As String
        Get
            Return m_Default_Vendor_YN
        End Get
        Set(ByVal value As String)
            m_Default_Vendor_YN = value
        End Set
    End Property

    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal value As String)
            m_VendorPartNo = value
        End Set
    End Property

End Class
