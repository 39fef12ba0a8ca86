''' <summary>
''' Holds a UPC text and its length, an item id, and a vendor id and name, together with the shared
''' flag region. Every property is a plain field pass-through, and unlike its sibling types it has
''' no audit or OriginalMod_DT fields.
''' </summary>
<Serializable()>
Public Class dtoUPCSearch

#Region "New DtoGUID Member"

    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' A String, so leading zeros are kept.
    ''' </summary>
    Private m_UPC As String
    Public Property UPC() As String
        Get
            Return m_UPC
        End Get
        Set(ByVal Value As String)
            m_UPC = Value
        End Set
    End Property
    ''' <summary>
    ''' Not derived from UPC: setting UPC to a 12-character text leaves UPCLength at whatever it
    ''' last held, so callers must set both.
    ''' </summary>
    Private m_UPCLength As Nullable(Of Decimal)
    Public Property UPCLength() As Nullable(Of Decimal)
        Get
            Return m_UPCLength
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_UPCLength = Value
        End Set
    End Property
    Private m_Item_ID As Nullable(Of Decimal)
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Item_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' Vendor_ID and Vendor_Name_TX are not linked, so updating one leaves the other as it was.
    ''' </summary>
    Private m_Vendor_ID As Nullable(Of Decimal)
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Vendor_ID = Value
        End Set
    End Property
    Private m_Vendor_Name_TX As String
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Vendor_Name_TX = Value
        End Set
    End Property
End Class
