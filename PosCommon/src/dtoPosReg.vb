''' <summary>
''' Describes one register (its number, store, address text and change date) as a serializable value
''' object. Each accessor is a direct read or write of a private field, and the change-tracking
''' flags and DtoGUID are left for callers to set.
''' </summary>
<Serializable()>
Public Class dtoPosReg
    Public Sub New()
    End Sub


    Private m_DtoGUID As Guid
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property


    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Private m_REG_NO_NR As Decimal?
    Public Property REG_NO_NR As Decimal?
        Get
            Return m_REG_NO_NR
        End Get
        Set(value As Decimal?)
            m_REG_NO_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal? here, unlike the String store id on dtoPosPrice, so values copied between them need
    ''' conversion.
    ''' </summary>
    Private m_STORE_ID As Decimal?
    Public Property STORE_ID As Decimal?
        Get
            Return m_STORE_ID
        End Get
        Set(value As Decimal?)
            m_STORE_ID = value
        End Set
    End Property

    ''' <summary>
    ''' A plain String. No address format is validated, so any text or Nothing is kept.
    ''' </summary>
    Private m_IP_TX As String
    Public Property IP_TX As String
        Get
            Return m_IP_TX
        End Get
        Set(value As String)
            m_IP_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Visual Basic identifiers are case-insensitive, so m_change_dt in these accessors names this
    ''' same m_CHANGE_DT field.
    ''' </summary>
    Private m_CHANGE_DT As Date?
    Public Property CHANGE_DT As Date?
        Get
            Return m_change_dt
        End Get
        Set(value As Date?)
            m_change_dt = value
        End Set
    End Property
End Class
