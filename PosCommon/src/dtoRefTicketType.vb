''' <summary>
''' Stores a ticket type reference row, keyed by a string code, together with audit columns and
''' change-tracking members. Each property directly wraps its private field with no checking, so
''' callers decide what the Y/N flags and codes may contain. Marked Serializable, so the runtime
''' serializer copies the private fields as they stand.
''' </summary>
<Serializable> _
Public Class dtoRefTicketType
    ''' <summary>
    ''' The key is a String, so an unset key is Nothing rather than a number. Comparisons between
    ''' codes are text comparisons.
    ''' </summary>
    Private m_Ticket_CD As String
    Private m_Ticket_Name_TX As String
    Private m_Ticket_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Visual Basic identifiers ignore case, so no other member named Notes_TX could be added to
    ''' this class alongside this one.
    ''' </summary>
    Private m_notes_tx As String
    ''' <summary>
    ''' As with Activ_YN, any string is accepted here. The class does not restrict it to Y or N or
    ''' treat a missing value as either.
    ''' </summary>
    Private m_Hidden_YN As String
    Private m_OriginalMod_DT As Date?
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

    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Marking an instance deleted does not clear its data. All other fields still hold their
    ''' values and still serialize.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Ticket_CD As String
        Get
            Return m_Ticket_CD
        End Get
        Set(value As String)
            m_Ticket_CD = value
        End Set
    End Property

    Public Property Ticket_Name_TX As String
        Get
            Return m_Ticket_Name_TX
        End Get
        Set(value As String)
            m_Ticket_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' A separate field from Ticket_Name_TX. Setting one leaves the other untouched.
    ''' </summary>
    Public Property Ticket_TX As String
        Get
            Return m_Ticket_TX
        End Get
        Set(value As String)
            m_Ticket_TX = value
        End Set
    End Property

    Public Property Creat_DT As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property notes_tx As String
        Get
            Return m_notes_tx
        End Get
        Set(value As String)
            m_notes_tx = value
        End Set
    End Property

    Public Property Hidden_YN As String
        Get
            Return m_Hidden_YN
        End Get
        Set(value As String)
            m_Hidden_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Never refreshed automatically from Mod_DT. It holds whatever a caller last put in it.
    ''' </summary>
    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
