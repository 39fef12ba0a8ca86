<Serializable()>
Public Class dtoV_Web_Item_Deactivate

#Region " Instance Data "

    ''' <summary>
    ''' This ID is a String, as in dtoWarehouse.Web_Location_ID, while Item_ID and Web_Link_ID
    ''' are Nullable Decimal. It compares as text, not as a number.
    ''' </summary>
    Private m_Web_Location_ID As String
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Web_Inventory_Item_ID is also a String and is kept apart from the numeric Item_ID.
    ''' Nothing here keeps the two in step.
    ''' </summary>
    Private m_Web_Inventory_Item_ID As String
    Private m_Web_Link_ID As Nullable(Of Decimal)
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The flags start False and change only when a caller sets them. No setter checks them or
    ''' links one to another.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region " Constructors "

#End Region

#Region " Public Properties "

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

    Public Property Web_Location_ID() As String
        Get
            Return m_Web_Location_ID
        End Get
        Set(value As String)
            m_Web_Location_ID = value
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Public Property Web_Inventory_Item_ID() As String
        Get
            Return m_Web_Inventory_Item_ID
        End Get
        Set(value As String)
            m_Web_Inventory_Item_ID = value
        End Set
    End Property

    Public Property Web_Link_ID() As Nullable(Of Decimal)
        Get
            Return m_Web_Link_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Web_Link_ID = value
        End Set
    End Property

#End Region

End Class
