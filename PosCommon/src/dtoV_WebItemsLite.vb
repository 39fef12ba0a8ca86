''' <summary>
''' Holds a slim record linking an item to its web entry. It carries the item and link keys, a
''' web-item flag, an inventory item key and active flag, and create/modify stamps. Each property is
''' a plain get/set over its own field, and nothing is validated or derived. Bookkeeping members
''' change only when a caller sets them, and the Serializable attribute lets the runtime serializer
''' copy all the fields.
''' </summary>
<Serializable()> _
Public Class dtoV_WebItemsLite

#Region "Variables Declaration"
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Web_Link_ID is a nullable decimal, while Web_Inventory_Item_ID below is text. No member
    ''' keeps either in step with Item_ID.
    ''' </summary>
    Private m_Web_Link_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Web_Item_YN and Activ_YN are free strings that are never checked, so any code reading them
    ''' must cope with Nothing and with unexpected text.
    ''' </summary>
    Private m_Web_Item_YN As String
    Private m_Web_Inventory_Item_ID As String
    Private m_Activ_YN As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Kept apart from Mod_DT, and no setter copies one into the other. Both hold exactly what
    ''' callers last assigned.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' DtoGUID has no generated value, and the three flags start False. All four change only when a
    ''' caller writes them.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region "Properties"
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property
    ''' <summary>
    ''' Setting any data property here leaves HasChanges untouched.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Item_ID = value
        End Set
    End Property
    Public Property Web_Link_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Web_Link_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Web_Link_ID = value
        End Set
    End Property
    Public Property Web_Item_YN() As String
        Get
            Return Me.m_Web_Item_YN
        End Get
        Set(value As String)
            Me.m_Web_Item_YN = value
        End Set
    End Property
    Public Property Web_Inventory_Item_ID() As String
        Get
            Return Me.m_Web_Inventory_Item_ID
        End Get
        Set(value As String)
            Me.m_Web_Inventory_Item_ID = value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(value As String)
            Me.m_Activ_YN = value
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_Creat_DT = value
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(value As String)
            Me.m_Creat_BY = value
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(value As String)
            Me.m_Mod_BY = value
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_Mod_DT = value
        End Set
    End Property
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
