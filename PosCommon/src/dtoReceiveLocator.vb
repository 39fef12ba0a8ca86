''' <summary>
''' Carries a receiving record's name, IDs, status code and available invoice quantity as a
''' serializable data object, plus a GUID and three change flags. Each property only stores and
''' returns its private field, and nothing is validated or derived.
''' </summary>
<Serializable()>
Public Class dtoReceiveLocator
    Private m_Receive_Name_TX As String
    Public Property Receive_Name_TX() As String
        Get
            Return m_Receive_Name_TX
        End Get
        Set(value As String)
            m_Receive_Name_TX = value
        End Set
    End Property

    Private m_Inventory_Receive_ID As System.Nullable(Of Decimal)
    Public Property Inventory_Receive_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Inventory_Receive_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Inventory_Receive_ID = value
        End Set
    End Property

    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    Private m_Ref_Receive_Sts_CD As String
    ''' <summary>
    ''' Any string is accepted; no check against a list of status codes happens here.
    ''' </summary>
    Public Property Ref_Receive_Sts_CD() As String
        Get
            Return m_Ref_Receive_Sts_CD
        End Get
        Set(value As String)
            m_Ref_Receive_Sts_CD = value
        End Set
    End Property


    Private m_AvailableInvoiceQty As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing means no quantity was supplied, which differs from 0D. Nothing &gt; 0 yields Nothing
    ''' and fails an If, and 0 &gt; 0 fails too, so a caller has to test HasValue to tell the two
    ''' apart.
    ''' </summary>
    Public Property AvailableInvoiceQty() As System.Nullable(Of Decimal)
        Get
            Return m_AvailableInvoiceQty
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_AvailableInvoiceQty = value
        End Set
    End Property
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Never generated by the class; it keeps Guid's default until a caller assigns one.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Not set by any setter here; callers mark it themselves after changing a property.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

End Class
