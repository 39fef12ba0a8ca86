''' <summary>
''' Binary serialization writes these private fields by name. Renaming or retyping one can stop
''' older saved data from reading back.
''' </summary>
<Serializable()> _
Public Class dtoWarehouseLocation

    Private m_Warehouse_Location_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Warehouse_ID refers to a warehouse by value only and is not checked here.
    ''' </summary>
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    ''' <summary>
    ''' Order_NR is Nullable. In VB a comparison such as a &lt; b gives Nothing when either side is
    ''' Nothing, and If treats that as False, so sorting must handle unset values explicitly.
    ''' </summary>
    Private m_Order_NR As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Sale_YN, like Activ_YN, is a free-text string with no validation.
    ''' </summary>
    Private m_Sale_YN As String
    ''' <summary>
    ''' The barcode is stored as given. It is not built from the row, level and bin IDs here.
    ''' </summary>
    Private m_Location_Barcode_TX As String
    ''' <summary>
    ''' Row, level and bin are separate Nullable values. Any of them may be set without the others.
    ''' </summary>
    Private m_Loc_Row_ID As Nullable(Of Decimal)
    Private m_Loc_Level_ID As Nullable(Of Decimal)
    Private m_Loc_Bin_ID As Nullable(Of Decimal)
    Private m_Ref_Warehouse_Loc_Type_CD As String
    ''' <summary>
    ''' Kept apart from Mod_DT. No setter copies one into the other.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    '
    ' Persistence Status Instance Data
    '
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The flags start False and change only through their setters. Editing a data property leaves
    ''' HasChanges as it was.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    '
    ' Default Constructor
    '
    Public Sub New()

    End Sub

    '
    ' Public Properties
    '
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property

    Public Property Warehouse_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_Location_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Warehouse_Location_ID = value
        End Set
    End Property

    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Warehouse_ID = value
        End Set
    End Property

    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(value As String)
            m_Location_Name_TX = value
        End Set
    End Property

    Public Property Order_NR() As Nullable(Of Decimal)
        Get
            Return m_Order_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Order_NR = value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Sale_YN() As String
        Get
            Return m_Sale_YN
        End Get
        Set(value As String)
            m_Sale_YN = value
        End Set
    End Property

    Public Property Location_Barcode_TX() As String
        Get
            Return m_Location_Barcode_TX
        End Get
        Set(value As String)
            m_Location_Barcode_TX = value
        End Set
    End Property

    Public Property Loc_Row_ID() As Nullable(Of Decimal)
        Get
            Return m_Loc_Row_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Loc_Row_ID = value
        End Set
    End Property

    Public Property Loc_Level_ID() As Nullable(Of Decimal)
        Get
            Return m_Loc_Level_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Loc_Level_ID = value
        End Set
    End Property

    Public Property Loc_Bin_ID() As Nullable(Of Decimal)
        Get
            Return m_Loc_Bin_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Loc_Bin_ID = value
        End Set
    End Property

    Public Property Ref_Warehouse_Loc_Type_CD() As String
        Get
            Return m_Ref_Warehouse_Loc_Type_CD
        End Get
        Set(value As String)
            m_Ref_Warehouse_Loc_Type_CD = value
        End Set
    End Property

    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
