' Holds one row of values as plain properties: a warehouse, an item and an Inventory amount, then
' the warehouse location, bin, level and row, each as a nullable decimal ID beside a name string.
' Every property reads and writes only its own private field, with no check, conversion or side
' effect, so a later read returns exactly what was assigned. The four bookkeeping properties
' (DtoGUID, IsInserted, HasChanges, IsDeleted) are never touched by the other setters, so callers
' must set them themselves.
Imports GalriVik
''' <summary>
''' Serializable lets serializers that honor the attribute, such as the binary formatter, copy every
''' private field, bookkeeping flags included, so a field added here is carried along unless it is
''' marked NonSerialized.
''' </summary>
<Serializable()> Public Class dtoInventoryLocation
    ''' <summary>
    ''' Nullable keeps an absent ID apart from zero: a Warehouse_ID never set reads Nothing with
    ''' HasValue False, while one set to 0 reads 0 with HasValue True.
    ''' </summary>
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Inventory As Nullable(Of Decimal)

#Region " Public Properties "

#Region " Dto Base Properties "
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

    ''' <summary>
    ''' HasChanges is a plain flag: assigning Warehouse_ID or any other data property leaves it
    ''' unchanged, so code that edits a row and relies on it must set it explicitly.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
#End Region

    Public Property Warehouse_ID() As Nullable(Of Decimal)
       Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Warehouse_ID = Value
        End Set
    End Property

    Public Property Warehouse_Name_TX() As String
       Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Warehouse_Name_TX = Value
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
       Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Item_ID = Value
        End Set
    End Property

    Public Property Inventory() As Nullable(Of Decimal)
       Get
            Return m_Inventory
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Inventory = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' These fields sit after the property regions but behave the same way; each ID has a name
    ''' string beside it, and nothing keeps a pair consistent, so setting Loc_Bin_ID leaves
    ''' Bin_Name_TX as it was.
    ''' </summary>
    Private m_Warehouse_Location_ID As Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    Private m_Loc_Bin_ID As Nullable(Of Decimal)
    Private m_Bin_Name_TX As String
    Private m_loc_level_id As Nullable(Of Decimal)
    Private m_Level_Name_TX As String
    Private m_Loc_Row_ID As Nullable(Of Decimal)
    Private m_Row_Name_TX As String
    Public Property Warehouse_Location_ID() As Nullable(Of Decimal)
       Get
            Return m_Warehouse_Location_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Warehouse_Location_ID = Value
        End Set
    End Property

    Public Property Location_Name_TX() As String
       Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Location_Name_TX = Value
        End Set
    End Property

    Public Property Loc_Bin_ID() As Nullable(Of Decimal)
       Get
            Return m_Loc_Bin_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Loc_Bin_ID = Value
        End Set
    End Property

    Public Property Bin_Name_TX() As String
       Get
            Return m_Bin_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Bin_Name_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Named all in lower case, unlike its neighbours; lookups that match names case-sensitively,
    ''' as reflection does by default, must use loc_level_id as spelled.
    ''' </summary>
    Public Property loc_level_id() As Nullable(Of Decimal)
       Get
            Return m_loc_level_id
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_loc_level_id = Value
        End Set
    End Property

    Public Property Level_Name_TX() As String
       Get
            Return m_Level_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Level_Name_TX = Value
        End Set
    End Property

    Public Property Loc_Row_ID() As Nullable(Of Decimal)
       Get
            Return m_Loc_Row_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Loc_Row_ID = Value
        End Set
    End Property

    Public Property Row_Name_TX() As String
       Get
            Return m_Row_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Row_Name_TX = Value
        End Set
    End Property

End Class
