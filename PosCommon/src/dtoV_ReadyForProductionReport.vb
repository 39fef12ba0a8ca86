''' <summary>
''' Holds item, quantity and production date values as read-write properties over private fields,
''' with no validation or computed members. Qty_NR is Decimal?, so fractional quantities are kept
''' exactly and an unset quantity is Nothing rather than 0. The Serializable attribute means a
''' formatter writes every private field, flags included.
''' </summary>
<Serializable()> _
Public Class dtoV_ReadyForProductionReport


#Region " Private Fields "

    ''' <summary>
    ''' These four members are never set by the class, so they hold their defaults until a caller
    ''' assigns them.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Private m_Item_ID As Decimal?
    ''' <summary>
    ''' VB lifted arithmetic propagates Nothing: summing 3, Nothing and 2 with + gives Nothing. A
    ''' total over many rows therefore needs GetValueOrDefault or a HasValue check.
    ''' </summary>
    Private m_Qty_NR As Decimal?
    Private m_Size_TX As String
    Private m_Color_Name_TX As String
    ''' <summary>
    ''' UPC_TX is a String, so leading zeros are kept. It is not checked for length or digits.
    ''' </summary>
    Private m_UPC_TX As String
    Private m_Item_Name_TX As String
    ''' <summary>
    ''' Production_DT starts as Nothing, and the class sets no default date.
    ''' </summary>
    Private m_Production_DT As DateTime?

#End Region

#Region " Constructors "

#End Region

#Region " Public Properties "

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

    Public Property Item_ID() As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Item_ID = value
        End Set
    End Property

    Public Property Qty_NR() As Decimal?
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Qty_NR = value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            m_Size_TX = value
        End Set
    End Property

    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal value As String)
            m_Color_Name_TX = value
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

    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal value As String)
            m_Item_Name_TX = value
        End Set
    End Property

    Public Property Production_DT() As DateTime?
        Get
            Return m_Production_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Production_DT = value
        End Set
    End Property

#End Region

End Class
