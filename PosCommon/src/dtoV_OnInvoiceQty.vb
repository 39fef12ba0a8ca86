Option Strict On
''' <summary>
''' <para><pre>
''' Title:		POS Web
''' Description: 	Data Transfer object of Table/View V_OnInvoiceQty 
''' </pre></para>
''' </summary>
<Serializable()>
Public Class dtoV_OnInvoiceQty
    ''' <summary>
    ''' Holds one row of V_OnInvoiceQty as four nullable numbers. The class is Serializable, so
    ''' these private fields are what is transferred, and renaming one breaks exchange with builds
    ''' that use the old name.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Warehouse_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing means no quantity, not zero. Handle HasValue False before summing, because .Value
    ''' throws on Nothing.
    ''' </summary>
    Private m_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' This is nullable, so a row without a kit invoice detail can carry Nothing here.
    ''' </summary>
    Private m_Kit_Invoice_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Unique identifier for each DTO transfer between server &amp; client
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Indicated whether is DTO was recently inserted 
    ''' </summary>
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Indicated whether is DTO was modified by the client
    ''' </summary>
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Indicate whether the DTO was deleted by the client
    ''' </summary>
    Private m_IsDeleted As Boolean

#Region " Constructors & Destructors"
    ''' <summary>
    ''' Standard Class Constructor
    ''' </summary>
    Public Sub New()
    End Sub
#End Region

#Region " DTO Constructors & Destructors "
    ''' <summary>
    ''' Unique identifier for each DTO transfer between server &amp; client
    ''' </summary>
    ''' <value>Returns/sets the GUID Value</value>
    Public Property DtoGUID() As Guid
        Get
            DtoGUID = m_DtoGUID
        End Get
        Set(value As Guid)
            ' The constructor leaves this unassigned, so the sender must set it for each transfer.
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether the DTO was recently inserted 
    ''' </summary>
    ''' <value>Returns / sets a boolean value</value>
    Public Property IsInserted() As Boolean
        Get
            IsInserted = m_IsInserted
        End Get
        Set(value As Boolean)
            ' The flags are independent. Nothing here stops IsInserted and IsDeleted from both
            ' being True.
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether is DTO was modified by the client
    ''' </summary>
    ''' <value>Returns / sets the boolean value</value>
    Public Property HasChanges() As Boolean
        Get
            HasChanges = m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether the DTO has been marked for deletion from the database
    ''' </summary>
    ''' <value>Returns / sets the Boolean value</value>
    Public Property IsDeleted() As Boolean
        Get
            IsDeleted = m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

#Region " Object Property Region"
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Item_ID = m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Warehouse_ID = m_Warehouse_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Warehouse_ID = value
        End Set
    End Property

    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            Qty_NR = m_Qty_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Qty_NR = value
        End Set
    End Property

    Public Property Kit_Invoice_Dtl_ID() As Nullable(Of Decimal)
        Get
            Kit_Invoice_Dtl_ID = m_Kit_Invoice_Dtl_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Kit_Invoice_Dtl_ID = value
        End Set
    End Property
#End Region

End Class
